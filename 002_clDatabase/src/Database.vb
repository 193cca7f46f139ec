''' <summary>
''' Wraps one lazily opened ADO.NET connection for ODBC, OLE DB or SQL Server, and builds on it
''' counted connection use, nested transactions, cached data adapters, a criteria-based SELECT
''' builder and SQL Server backup, restore and index maintenance. Callers pair JoinConnection with
''' CloseConnection and JoinTransaction with CommitTransaction or RollbackTransaction; the counters
''' decide when the shared connection closes and when the outermost transaction commits. In
''' unit-testing mode one outer transaction stays open and nested transactions become savepoints on
''' it, so StopUnitTesting can undo all the work. Criteria queries start with AddSelectGroup and
''' AddSelectParameter calls; then DBSelectQuery, DBSumQuery or DBCountQuery turns the collected
''' criteria into FROM, WHERE and ORDER BY text, runs it and clears the criteria. Many members hold
''' one instance-wide lock while they work.
''' </summary>
Public Class Database

    ''' <summary>
    ''' Serves as the single monitor for this instance; SyncLock is re-entrant on the same thread,
    ''' so locked methods such as DBSelectQuery can call AddSelectParameter or GetCommand, which
    ''' take it again, without deadlocking.
    ''' </summary>
    Private _ThreadLock As New Object
    ''' <summary>
    ''' Created with the instance and handed every new transaction through EnrollTransaction and
    ''' every newly created connection through UpdateConnections, so its adapters follow the same
    ''' connection and transaction as this class.
    ''' </summary>
    Private _TableAdapters As New TableAdapters

    Public ReadOnly Property TableAdapters() As TableAdapters
        Get
            Return _TableAdapters
        End Get
    End Property

    ''' <summary>
    ''' Created once by OpenConnection and then reopened in place by the Connection property, so the
    ''' object bound to cached adapters and passed to TableAdapters stays the same for the life of
    ''' the instance.
    ''' </summary>
    Private _Connection As IDbConnection
    Private _sConnectString As String
    ''' <summary>
    ''' Chooses which provider classes OpenConnection, GetAdapter, GetCommand and UpdateDataSet
    ''' create; any value other than the three handled ones makes those methods throw "Invalid
    ''' Provider Type".
    ''' </summary>
    Private _Provider As DataProviderType
    ''' <summary>
    ''' Maps an upper-cased, trimmed SELECT text to the adapter built for it, so repeated GetAdapter
    ''' calls reuse one adapter together with the commands UpdateDataSet generated for it.
    ''' </summary>
    Private _DataAdapterCache As New Hashtable
    ''' <summary>
    ''' The real transaction on the shared connection; in unit-testing mode it stays open for the
    ''' whole test, and savepoints are set and rolled back on it instead of new transactions being
    ''' started.
    ''' </summary>
    Private _DBTransaction As IDbTransaction
    ''' <summary>
    ''' Tracks the real transaction only; while _UnitTesting is True the unit-test flag shadows it,
    ''' and the properties below choose between the two.
    ''' </summary>
    Private _bTransactionInProgress As Boolean
    ''' <summary>
    ''' Nesting depth of the real transaction: 1 once it begins, raised by each extra
    ''' JoinTransaction and lowered by CommitTransaction; the commit happens only when it falls
    ''' below 1.
    ''' </summary>
    Private _iJoinTransactions As Integer
    ''' <summary>
    ''' Reference count of current users of the shared connection; JoinConnection raises it, and
    ''' CloseConnection lowers it and closes the connection once it reaches zero or less.
    ''' </summary>
    Private _iJoinConnections As Integer
    'Unit Testing
    Private _SearchCriteria As New ArrayList
    ''' <summary>
    ''' Together with _SearchCriteria this holds the pending query tree: groups link to a parent
    ''' through ParentID, parameters link to a group through GroupID, and both lists are emptied
    ''' after every criteria query.
    ''' </summary>
    Private _SearchCriteriaGroups As New ArrayList
    ''' <summary>
    ''' Selects which set of transaction state the properties below read and write; StartUnitTesting
    ''' sets it last, and StopUnitTesting and SaveUnitTesting clear it first.
    ''' </summary>
    Private _UnitTesting As Boolean = False
    Private _UnitTestTransactionInProgress As Boolean = False
    ''' <summary>
    ''' Nesting depth of the savepoint-based transaction used while unit testing, counted the same
    ''' way as _iJoinTransactions.
    ''' </summary>
    Private _UnitTestJoinTransactions As Integer
    ''' <summary>
    ''' Counter behind the AddSelectGroup overload that generates IDs; each criteria query resets it
    ''' to zero, so the first generated group after a query gets ID 1.
    ''' </summary>
    Private _LastGroupID As Long = 0
    ''' <summary>
    ''' Used only as the CommandTimeout of commands built by DBSelectQuery, DBSumQuery and
    ''' DBCountQuery; the non-query helpers set their own timeout or keep the provider default.
    ''' </summary>
    Private _Timeout As Integer = 60 'in seconds

    Public ReadOnly Property UnitTesting() As Boolean
        Get
            Return _UnitTesting
        End Get
    End Property

    ''' <summary>
    ''' While unit testing this reports the unit-test flag, not the outer transaction that
    ''' StartUnitTesting keeps open.
    ''' </summary>
    Public ReadOnly Property TransactionInProgress() As Boolean
        Get
            If _UnitTesting Then
                Return _UnitTestTransactionInProgress
            Else
                Return _bTransactionInProgress
            End If
        End Get
    End Property

    ''' <summary>
    ''' Lets JoinTransaction mark the active mode's transaction as begun without checking the mode
    ''' itself; BeginTransaction does not set these flags on its own.
    ''' </summary>
    Private Property PrivateTransactionInProgress() As Boolean
        Get
            If _UnitTesting Then
                Return _UnitTestTransactionInProgress
            Else
                Return _bTransactionInProgress
            End If
        End Get
        Set(ByVal Value As Boolean)
            If _UnitTesting Then
                _UnitTestTransactionInProgress = Value
            Else
                _bTransactionInProgress = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reports the nesting depth for the active mode, e.g. 2 after two JoinTransaction calls with
    ''' no commit between them.
    ''' </summary>
    Public ReadOnly Property TransactionDepth() As Integer
        Get
            If _UnitTesting Then
                Return _UnitTestJoinTransactions
            Else
                Return _iJoinTransactions
            End If
        End Get
    End Property

    Private Property JoinTransactions() As Integer
        Get
            If _UnitTesting Then
                Return _UnitTestJoinTransactions
            Else
                Return _iJoinTransactions
            End If
        End Get
        Set(ByVal value As Integer)
            If _UnitTesting Then
                _UnitTestJoinTransactions = value
            Else
                _iJoinTransactions = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order matters here: the real transaction is begun while _UnitTesting is still False, so the
    ''' real branch of BeginTransaction runs, and only then is unit-testing mode switched on so
    ''' later transaction calls use savepoints.
    ''' </summary>
    Public Sub StartUnitTesting()
        ' Joins the shared connection and begins a ReadCommitted transaction that stays open until
        ' StopUnitTesting or SaveUnitTesting.
        BeginTransaction()
        _bTransactionInProgress = True
        Me.TableAdapters.EnrollTransaction(_DBTransaction)
        _iJoinTransactions = 1
        ' From here on the transaction properties read the unit-test state, so the next
        ' JoinTransaction made with no unit-test transaction open sets a savepoint instead of
        ' starting a transaction.
        _UnitTesting = True
    End Sub

    Public Sub StopUnitTesting()
        ' Cleared before the rollback so RollbackTransaction takes the real branch, undoing the
        ' outer transaction together with every savepoint's work and releasing the connection join
        ' taken at start.
        _UnitTesting = False
        RollbackTransaction()
    End Sub

    Public Sub SaveUnitTesting()
        ' Cleared first so CommitTransaction acts on the real depth, which StartUnitTesting set to
        ' 1; the decrement takes it to 0 and the outer transaction commits.
        _UnitTesting = False
        CommitTransaction()
    End Sub

    ''' <summary>
    ''' Uses ReadCommitted as the default isolation level.
    ''' </summary>
    Public Sub JoinTransaction()
        JoinTransaction(IsolationLevel.ReadCommitted)
    End Sub

    ''' <summary>
    ''' Every call must be paired with one CommitTransaction or one RollbackTransaction; e.g. three
    ''' nested calls raise the depth to 3, and only the third CommitTransaction commits.
    ''' </summary>
    Public Sub JoinTransaction(ByVal IsolationLevel As IsolationLevel)
        SyncLock _ThreadLock
            ' Nested join: the isolation level passed here goes unused, because the open
            ' transaction keeps the level it began with.
            If TransactionInProgress Then
                JoinTransactions += 1
            Else
                BeginTransaction(IsolationLevel)
                ' Set after BeginTransaction, so an exception there leaves the mode marked as
                ' having no transaction.
                PrivateTransactionInProgress = True
            End If
        End SyncLock
    End Sub

    Private Sub BeginTransaction()
        BeginTransaction(IsolationLevel.ReadCommitted)
    End Sub

    ''' <summary>
    ''' Does its work only when the active mode has no transaction; a call while one is in progress
    ''' just writes a debug line and changes nothing.
    ''' </summary>
    Private Sub BeginTransaction(ByVal IsolationLevel As IsolationLevel)
        SyncLock _ThreadLock
            If _UnitTesting Then
                If _UnitTestTransactionInProgress Then
                    System.Diagnostics.Debug.WriteLine("BeginTransaction called with a transaction already in progress")
                Else
                    ' Sets a savepoint on the outer transaction under a fixed name; the cast means
                    ' unit testing works only with the SQL Server provider, and the IsolationLevel
                    ' argument is not used on this path.
                    DirectCast(_DBTransaction, SqlClient.SqlTransaction).Save("Unit_Test")
                    _UnitTestJoinTransactions = 1
                End If
            Else
                If _bTransactionInProgress Then
                    System.Diagnostics.Debug.WriteLine("BeginTransaction called with a transaction already in progress")
                Else
                    ' Takes a connection join that CommitTransaction or RollbackTransaction
                    ' releases through CloseConnection when the transaction ends.
                    Dim cn As IDbConnection = JoinConnection()
                    _DBTransaction = cn.BeginTransaction(IsolationLevel)
                    ' Passes the new transaction to TableAdapters so their commands run inside it.
                    Me.TableAdapters.EnrollTransaction(_DBTransaction)
                    _iJoinTransactions = 1
                End If
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Ends one level of nesting; a call with no transaction in progress only writes a debug line,
    ''' so an unmatched commit does not throw.
    ''' </summary>
    Public Sub CommitTransaction()
        SyncLock _ThreadLock
            If TransactionInProgress = False Then
                System.Diagnostics.Debug.WriteLine("CommitTransaction called with NO transaction in progress.")
            Else
                JoinTransactions -= 1
                ' Only the outermost level finishes the work: with depth 2 the first call leaves 1
                ' and does nothing else, and the second leaves 0 and commits.
                If JoinTransactions < 1 Then
                    If _UnitTesting Then
                        Try
                            ' In unit-testing mode nothing is committed: a fresh savepoint under
                            ' the same name marks the work so far, and a later unit-test rollback
                            ' returns to the most recent savepoint with that name.
                            DirectCast(_DBTransaction, SqlClient.SqlTransaction).Save("Unit_Test")
                        Finally
                            _UnitTestTransactionInProgress = False
                        End Try
                    Else
                        ' The Finally clears the flag and releases the connection join even when
                        ' Commit throws, so the instance is not left believing a transaction is
                        ' open.
                        Try
                            _DBTransaction.Commit()
                        Finally
                            _bTransactionInProgress = False
                            CloseConnection()
                        End Try
                    End If
                End If
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Unlike CommitTransaction this ignores the depth: a rollback at any nesting level ends the
    ''' whole transaction and zeroes the depth, so later CommitTransaction calls from outer callers
    ''' only write their debug line.
    ''' </summary>
    Public Sub RollbackTransaction()
        SyncLock _ThreadLock
            If TransactionInProgress = False Then
                System.Diagnostics.Debug.WriteLine("RollbackTransaction called with NO transaction in progress.")
            Else
                If _UnitTesting Then
                    Try
                        ' Rolls back to the latest savepoint of this name and leaves the outer
                        ' test transaction open for the next unit-test transaction.
                        DirectCast(_DBTransaction, SqlClient.SqlTransaction).Rollback("Unit_Test")
                    Finally
                        _UnitTestTransactionInProgress = False
                        JoinTransactions = 0
                    End Try
                Else
                    Try
                        ' In the Finally the flag and the depth reset, and the connection join is
                        ' released, whether or not Rollback throws.
                        _DBTransaction.Rollback()
                    Finally
                        _bTransactionInProgress = False
                        JoinTransactions = 0
                        CloseConnection()
                    End Try
                End If
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Counts one more user of the shared connection and returns it open; each call needs a
    ''' matching CloseConnection before the connection can close again.
    ''' </summary>
    Public Function JoinConnection() As IDbConnection
        SyncLock _ThreadLock
            _iJoinConnections += 1
        End SyncLock
        ' Read after the counter lock is released; the Connection property takes the lock itself
        ' and opens or reopens the connection.
        Return Connection
    End Function

    ''' <summary>
    ''' With two joins outstanding, the first call leaves the count at 1 and the connection open,
    ''' and the second brings it to 0 and closes it.
    ''' </summary>
    Public Function CloseConnection() As Long
        SyncLock _ThreadLock
            _iJoinConnections -= 1
            If _iJoinConnections <= 0 Then _Connection.Close()
        End SyncLock
    End Function

    ''' <summary>
    ''' Any failure to create or open the connection propagates as an exception, so this returns
    ''' True or throws; it never returns False.
    ''' </summary>
    Public Function TestConnection() As Boolean
        'This just tests the connection by opening and closing it.
        SyncLock _ThreadLock
            JoinConnection()
            CloseConnection()
            TestConnection = True
        End SyncLock
    End Function

    ''' <summary>
    ''' Creates the connection on first use and, when an earlier CloseConnection has closed it,
    ''' reopens the same object instead of building a new one.
    ''' </summary>
    Private ReadOnly Property Connection() As IDbConnection
        Get
            SyncLock _ThreadLock
                If _Connection Is Nothing Then
                    OpenConnection()
                ElseIf _Connection.State = ConnectionState.Closed Then
                    _Connection.Open()
                End If
                Return _Connection
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Builds the provider-specific connection from the stored connect string and opens it at once;
    ''' an unknown provider throws before any connection exists.
    ''' </summary>
    Private Function OpenConnection() As IDbConnection
        SyncLock _ThreadLock
            Select Case _Provider
                Case Is = clDatabase.DataProviderType.ODBC
                    _Connection = New Odbc.OdbcConnection(_sConnectString)
                Case Is = clDatabase.DataProviderType.OLEDB
                    _Connection = New OleDb.OleDbConnection(_sConnectString)
                Case Is = clDatabase.DataProviderType.SQLSERVER
                    _Connection = New SqlClient.SqlConnection(_sConnectString)
                Case Else
                    Throw New System.Exception("Invalid Provider Type")
            End Select
            _Connection.Open()

            OpenConnection = _Connection

            ' Runs only when a new connection object is created, so TableAdapters receives each
            ' connection once.
            Me.TableAdapters.UpdateConnections(_Connection)
        End SyncLock
    End Function

    ''' <summary>
    ''' Because the cache key is upper-cased and trimmed, " select * from A " and "SELECT * FROM A"
    ''' share one adapter, which keeps the SELECT text exactly as it was first passed.
    ''' </summary>
    Public Function GetAdapter(ByVal SelectCommand As String) As IDbDataAdapter
        SyncLock _ThreadLock
            Dim sKey As String = UCase(Trim(SelectCommand))
            If _DataAdapterCache.Contains(sKey) Then
                Return _DataAdapterCache(sKey)
            Else
                ' An adapter needs a connection object to bind to; joining and releasing at once
                ' creates the shared connection and leaves it closed, and the adapter opens it
                ' itself when filling.
                If _Connection Is Nothing Then
                    JoinConnection()
                    CloseConnection()
                End If
                Select Case _Provider
                    Case Is = clDatabase.DataProviderType.ODBC
                        GetAdapter = New Odbc.OdbcDataAdapter(SelectCommand, DirectCast(_Connection, Odbc.OdbcConnection))
                    Case Is = clDatabase.DataProviderType.OLEDB
                        GetAdapter = New OleDb.OleDbDataAdapter(SelectCommand, DirectCast(_Connection, OleDb.OleDbConnection))
                    Case Is = clDatabase.DataProviderType.SQLSERVER
                        GetAdapter = New SqlClient.SqlDataAdapter(SelectCommand, DirectCast(_Connection, SqlClient.SqlConnection))
                    Case Else
                        Throw New System.Exception("Invalid Provider Type")
                End Select
                ' Cached only after creation succeeds, so an invalid provider leaves no entry
                ' behind.
                _DataAdapterCache.Add(sKey, GetAdapter)
            End If
        End SyncLock
    End Function

    Public Function GetDataSet() As DataSet
        Return New DataSet()
    End Function

    ''' <summary>
    ''' Returns a new DataSet filled through the cached adapter for SelectCommand.
    ''' </summary>
    Public Function GetDataSet(ByVal SelectCommand As String) As DataSet
        SyncLock _ThreadLock
            GetDataSet = GetDataSet()
            FillDataSet(GetDataSet, SelectCommand)
        End SyncLock
    End Function

    Public Sub FillDataSet(ByRef dsData As DataSet, ByVal SelectCommand As String)
        SyncLock _ThreadLock
            Dim adp As IDbDataAdapter = GetAdapter(SelectCommand)
            ' Runs through the cached adapter for this text, so the same SELECT text always goes
            ' through the same adapter object.
            adp.Fill(dsData)
        End SyncLock
    End Sub

    ''' <summary>
    ''' SelectCommand must be the text used to fill dsData, because the command builder derives its
    ''' statements from that cached adapter's SELECT.
    ''' </summary>
    Public Sub UpdateDataSet(ByRef dsData As DataSet, ByVal SelectCommand As String)
        SyncLock _ThreadLock
            Dim adp As IDbDataAdapter
            adp = GetAdapter(SelectCommand)
            ' Insert, update and delete commands are generated once per cached adapter; later
            ' calls with the same SELECT text find UpdateCommand set and skip the builder.
            If adp.UpdateCommand Is Nothing Then
                Select Case _Provider
                    Case Is = clDatabase.DataProviderType.ODBC
                        Dim cb As New Odbc.OdbcCommandBuilder(DirectCast(adp, Odbc.OdbcDataAdapter))
                        adp.InsertCommand = cb.GetInsertCommand()
                        adp.UpdateCommand = cb.GetUpdateCommand()
                        adp.DeleteCommand = cb.GetDeleteCommand()
                    Case Is = clDatabase.DataProviderType.OLEDB
                        Dim cb As New OleDb.OleDbCommandBuilder(DirectCast(adp, OleDb.OleDbDataAdapter))
                        adp.InsertCommand = cb.GetInsertCommand()
                        adp.UpdateCommand = cb.GetUpdateCommand()
                        adp.DeleteCommand = cb.GetDeleteCommand()
                    Case Is = clDatabase.DataProviderType.SQLSERVER
                        Dim cb As New SqlClient.SqlCommandBuilder(DirectCast(adp, SqlClient.SqlDataAdapter))
                        adp.InsertCommand = cb.GetInsertCommand()
                        adp.UpdateCommand = cb.GetUpdateCommand()
                        adp.DeleteCommand = cb.GetDeleteCommand()
                    Case Else
                        Throw New System.Exception("Invalid Provider Type")
                End Select
            End If
            ' Update sends each added, changed or deleted row through the matching generated
            ' command.
            adp.Update(dsData)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Only stores settings; no connection opens until the first JoinConnection, GetAdapter or
    ''' command call.
    ''' </summary>
    Public Sub New(ByVal Provider As DataProviderType, ByVal ConnectString As String)
        SyncLock _ThreadLock
            _Provider = Provider
            _sConnectString = ConnectString
        End SyncLock
    End Sub

    ''' <summary>
    ''' Timeout, in seconds, replaces the 60-second default used for criteria queries.
    ''' </summary>
    Public Sub New(ByVal Provider As DataProviderType, ByVal ConnectString As String, ByVal Timeout As Integer)
        SyncLock _ThreadLock
            _Provider = Provider
            _sConnectString = ConnectString
            _Timeout = Timeout
        End SyncLock
    End Sub

    ''' <summary>
    ''' Each command returned here carries one connection join, so the caller must call
    ''' CloseConnection once after running it; SQLNonQuery, SQLScalar and the no-timeout helpers do
    ''' this in their Finally.
    ''' </summary>
    Public Function GetCommand() As IDbCommand
        SyncLock _ThreadLock
            Select Case _Provider
                Case Is = clDatabase.DataProviderType.ODBC
                    GetCommand = New Odbc.OdbcCommand()
                Case Is = clDatabase.DataProviderType.OLEDB
                    GetCommand = New OleDb.OleDbCommand()
                Case Is = clDatabase.DataProviderType.SQLSERVER
                    GetCommand = New SqlClient.SqlCommand()
                Case Else
                    Throw New System.Exception("Invalid Provider Type")
            End Select
            GetCommand.Connection = JoinConnection()
            ' Attaches the current real transaction, which during unit testing is the outer test
            ' transaction, so the command runs inside it; outside a transaction the command runs
            ' on its own.
            If UnitTesting OrElse TransactionInProgress Then
                GetCommand.Transaction = _DBTransaction
            End If
        End SyncLock
    End Function

    ''' <summary>
    ''' Builds a command for the given provider on the given connection, with no connection join and
    ''' no transaction, so nothing here needs releasing.
    ''' </summary>
    Public Function GetCommand(ByVal iType As DataProviderType, ByVal cn As IDbConnection) As IDbCommand
        Select Case iType
            Case Is = clDatabase.DataProviderType.ODBC
                GetCommand = New Odbc.OdbcCommand()
            Case Is = clDatabase.DataProviderType.OLEDB
                GetCommand = New OleDb.OleDbCommand()
            Case Is = clDatabase.DataProviderType.SQLSERVER
                GetCommand = New SqlClient.SqlCommand()
            Case Else
                Throw New System.Exception("Invalid Provider Type")
        End Select
        GetCommand.Connection = cn
    End Function

    ''' <summary>
    ''' The join that GetCommand took is not released in this method, so the shared connection stays
    ''' open for the returned reader.
    ''' </summary>
    Public Function GetReader(ByVal SelectCommand As String) As IDataReader
        SyncLock _ThreadLock
            Dim cm As IDbCommand
            cm = GetCommand()
            cm.CommandType = CommandType.Text
            cm.CommandText = SelectCommand
            If _UnitTesting Then
                cm.Transaction = _DBTransaction
            End If
            Return cm.ExecuteReader()
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs on the caller's connection and provider type; only during unit testing is the shared
    ''' transaction attached.
    ''' </summary>
    Public Function GetReader(ByVal iType As DataProviderType, ByVal cn As IDbConnection, ByVal SelectCommand As String) As IDataReader
        SyncLock _ThreadLock
            Dim cm As IDbCommand
            cm = GetCommand(iType, cn)
            cm.CommandType = CommandType.Text
            cm.CommandText = SelectCommand
            If _UnitTesting Then
                cm.Transaction = _DBTransaction
            End If
            Return cm.ExecuteReader()
        End SyncLock
    End Function

    Public Function GetReader(ByVal iType As DataProviderType, ByVal cn As IDbConnection, ByVal SelectCommand As String, ByVal Parameters As System.Collections.ICollection) As IDataReader
        SyncLock _ThreadLock
            'add parameters
            Dim param As IDbDataParameter
            Dim cm As IDbCommand
            cm = GetCommand(iType, cn)
            cm.CommandType = CommandType.Text
            cm.CommandText = SelectCommand
            If _UnitTesting Then
                cm.Transaction = _DBTransaction
            End If
            ' The loop converts each item to IDbDataParameter, so the collection must hold
            ' parameters of the provider that iType selects.
            For Each param In Parameters
                cm.Parameters.Add(param)
            Next
            Return cm.ExecuteReader()
        End SyncLock
    End Function

    Public Function SQLNonQuery(ByVal SQLStatement As String) As Integer
        Return SQLNonQuery(SQLStatement, False, Nothing)
    End Function

    Public Function SQLNonQuery(ByVal SQLStatement As String, ByVal JoinTransaction As Boolean) As Integer
        Return SQLNonQuery(SQLStatement, JoinTransaction, Nothing)
    End Function

    ''' <summary>
    ''' Parameters, when given, must hold SqlClient parameters, since the loop converts each item to
    ''' SqlParameter.
    ''' </summary>
    Public Function SQLNonQuery(ByVal SQLStatement As String, ByVal JoinTransaction As Boolean, ByVal Parameters As ArrayList) As Integer
        SyncLock _ThreadLock
            Dim cm As IDbCommand
            cm = GetCommand()
            cm.CommandType = CommandType.Text
            cm.CommandText = SQLStatement
            If Parameters IsNot Nothing Then
                Dim param As SqlClient.SqlParameter
                For Each param In Parameters
                    cm.Parameters.Add(param)
                Next
            End If
            ' JoinTransaction attaches the shared transaction whatever the mode; GetCommand has
            ' already attached it when one is in progress.
            If _UnitTesting Or JoinTransaction Then
                cm.Transaction = _DBTransaction
            End If
            Try
                SQLNonQuery = cm.ExecuteNonQuery()
            Finally
                ' Releases the join GetCommand took, so with no transaction open the shared
                ' connection closes after each statement.
                CloseConnection()
            End Try
        End SyncLock
    End Function

    Public Function SQLNonQueryNoTimeout(ByVal SQLStatement As String) As Integer
        SyncLock _ThreadLock
            Dim cm As IDbCommand
            cm = GetCommand()
            cm.CommandType = CommandType.Text
            cm.CommandText = SQLStatement
            ' CommandTimeout is in seconds, so 10000 allows about two hours and forty-six minutes
            ' per statement; the backup, restore and index methods below all run through these
            ' helpers.
            cm.CommandTimeout = 10000
            If _UnitTesting Then
                cm.Transaction = _DBTransaction
            End If
            Try
                SQLNonQueryNoTimeout = cm.ExecuteNonQuery()
            Finally
                CloseConnection()
            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Like the three-argument SQLNonQuery, with the transaction choice and parameters, but using
    ''' the long timeout.
    ''' </summary>
    Public Function SQLNonQueryNoTimeout(ByVal SQLStatement As String, ByVal JoinTransaction As Boolean, ByVal Parameters As ArrayList) As Integer
        SyncLock _ThreadLock
            Dim cm As IDbCommand
            cm = GetCommand()
            cm.CommandType = CommandType.Text
            cm.CommandText = SQLStatement
            cm.CommandTimeout = 10000
            If Parameters IsNot Nothing Then
                Dim param As SqlClient.SqlParameter
                For Each param In Parameters
                    cm.Parameters.Add(param)
                Next
            End If
            If _UnitTesting Or JoinTransaction Then
                cm.Transaction = _DBTransaction
            End If
            Try
                SQLNonQueryNoTimeout = cm.ExecuteNonQuery()
            Finally
                CloseConnection()
            End Try
        End SyncLock
    End Function


    Public Function SQLScalar(ByVal SQLStatement As String) As Object
        Return SQLScalar(SQLStatement, Nothing, False)
    End Function

    Public Function SQLScalar(ByVal SQLStatement As String, ByVal Parameters As SqlClient.SqlParameter()) As Object
        Return SQLScalar(SQLStatement, Parameters, False)
    End Function

    ''' <summary>
    ''' ForceTransaction plays the same part as the JoinTransaction flag of SQLNonQuery.
    ''' </summary>
    Public Function SQLScalar(ByVal SQLStatement As String, ByVal Parameters As SqlClient.SqlParameter(), ByVal ForceTransaction As Boolean) As Object
        SyncLock _ThreadLock
            Dim cm As IDbCommand
            cm = GetCommand()
            cm.CommandType = CommandType.Text
            cm.CommandText = SQLStatement
            If Parameters IsNot Nothing Then
                For Each param As SqlClient.SqlParameter In Parameters
                    cm.Parameters.Add(param)
                Next
            End If
            If _UnitTesting OrElse ForceTransaction Then cm.Transaction = _DBTransaction
            Try
                ' ExecuteScalar returns the first column of the first row, Nothing when there is
                ' no row, and DBNull.Value when that value is NULL.
                SQLScalar = cm.ExecuteScalar()
            Finally
                CloseConnection()
            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Outside unit testing the command is left unchanged.
    ''' </summary>
    Public Sub SetTransaction(ByVal cmd As IDbCommand)
        If _UnitTesting Then
            cmd.Transaction = _DBTransaction
        End If
    End Sub

    ''' <summary>
    ''' Adds one criterion to the pending core group and runs the query at once, so criteria added
    ''' earlier are included, and all of them are cleared afterwards.
    ''' </summary>
    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter, ByVal ParamName As String, ByVal ParamValue As Object, ByVal WhereTest As SearchParameter.ParamTestEnum, ByVal Top As Integer)
        SyncLock _ThreadLock
            AddSelectParameter(ParamName, ParamValue, WhereTest, SearchParameter.OrderCriteriaEnum.None, False)
            DBSelectQuery(ClearRecords, ds, da, Top)
        End SyncLock
    End Sub

    ''' <summary>
    ''' A Top of -1 means no row limit, since only positive values add TOP.
    ''' </summary>
    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter, ByVal ParamName As String, ByVal ParamValue As Object, ByVal WhereTest As SearchParameter.ParamTestEnum)
        DBSelectQuery(ClearRecords, ds, da, ParamName, ParamValue, WhereTest, -1)
    End Sub

    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As IDbDataAdapter, ByVal ParamName As String, ByVal ParamValue As Object)
        ' The cast limits these overloads to SqlClient adapters; any other adapter throws
        ' InvalidCastException.
        DBSelectQuery(ClearRecords, ds, DirectCast(da, SqlClient.SqlDataAdapter), ParamName, ParamValue, SearchParameter.ParamTestEnum.Equal)
    End Sub

    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As IDbDataAdapter, ByVal Top As Integer, ByVal Distinct As Boolean)
        DBSelectQuery(ClearRecords, ds, DirectCast(da, SqlClient.SqlDataAdapter), Top, Distinct)
    End Sub

    ''' <summary>
    ''' True when any pending parameter was added as a join, meaning extra tables will join the FROM
    ''' list.
    ''' </summary>
    Private Function IsJoinCriteriaPresent() As Boolean
        Dim bResult As Boolean = False

        Dim param As SearchParameter
        For Each param In _SearchCriteria
            If param.IsJoin Then
                bResult = True
                Exit For
            End If
        Next
        Return bResult

    End Function

    ''' <summary>
    ''' Builds the WHERE text for Group and, recursively, for its subgroups, while adding joined
    ''' tables to sFromSQL, sort terms to sOrderSQL and parameter values to cmdFind; the group's own
    ''' conditions come first, then its subgroups in parentheses, all joined by the group's
    ''' operator.
    ''' </summary>
    Private Function SearchGroupString(ByRef cmdFind As SqlClient.SqlCommand, ByRef Group As SearchParameterGroup, ByRef bWhereAdded As Boolean, _
                                       ByRef bOrderAdded As Boolean, ByRef sFromSQL As Text.StringBuilder, ByVal sOrderSQL As Text.StringBuilder) As String

        Dim bStr As New Text.StringBuilder
        Dim sGroupStr As String
        Dim SubgroupStr As New Text.StringBuilder

        SyncLock _ThreadLock
            'First add conditions for any items that belong to this core group
            Dim param As SearchParameter
            ' The order of parameters in _SearchCriteria is the order in which their conditions,
            ' joined tables and sort terms appear in the SQL.
            For Each param In _SearchCriteria
                If param.GroupID = Group.ID Then
                    If param.IsJoin Then
                        ' Appended with a leading comma, so after the adapter's SELECT the FROM
                        ' text reads e.g. "FROM People, Orders".
                        sFromSQL.Append(", " & param.ParamName)
                    End If

                    'Add Where clause if necessary
                    If param.IsWhereClause Then
                        ' The first condition gets no operator, and each later one is preceded by
                        ' the group's operator, where any value other than And and Or gives " AND
                        ' NOT "; conditions W1, W2, W3 in such a group become "W1 AND NOT W2 AND
                        ' NOT W3".
                        If Not bWhereAdded Then
                            bWhereAdded = True
                        Else
                            If Group.Logical = SearchParameterGroup.LogicalOperationEnum.AndOperation Then
                                bStr.Append(" AND ")
                            ElseIf Group.Logical = SearchParameterGroup.LogicalOperationEnum.OrOperation Then
                                bStr.Append(" OR ")
                            Else
                                bStr.Append(" AND NOT ")
                            End If
                        End If
                        bStr.Append(param.WhereString)
                    End If

                    'Add sort column if necessary
                    If param.IsOrderBy Then
                        ' bOrderAdded is shared by reference through the recursion, so one " ORDER
                        ' BY " is written for the whole tree and later terms are comma-separated.
                        If Not bOrderAdded Then
                            sOrderSQL.Append(" ORDER BY ")
                            bOrderAdded = True
                        Else
                            sOrderSQL.Append(", ")
                        End If
                        sOrderSQL.Append(param.OrderString)
                    End If

                    'Add parameter if necessary
                    If param.IsParameter Then
                        ' The name combines SafeParamName and Index, so two criteria on one field,
                        ' with Index 0 and 1, get distinct names such as @Field0 and @Field1.
                        Dim sqlParam As New SqlClient.SqlParameter("@" & param.SafeParamName & param.Index.ToString, param.ParamValue)
                        ' Unicode types inferred from string values are switched to their
                        ' non-Unicode forms, so a .NET string is sent as VarChar rather than
                        ' NVarChar.
                        If sqlParam.SqlDbType = SqlDbType.NVarChar Then
                            sqlParam.SqlDbType = SqlDbType.VarChar
                        ElseIf sqlParam.SqlDbType = SqlDbType.NChar Then
                            sqlParam.SqlDbType = SqlDbType.Char
                        End If
                        cmdFind.Parameters.Add(sqlParam)
                    End If
                End If
            Next

            'Now add criteria for all sub groups
            'Subgroup order by criteria will be recursively added.
            For Each grp As SearchParameterGroup In _SearchCriteriaGroups
                ' The ID check keeps the core group, whose ParentID equals its own ID of 0, from
                ' recursing into itself.
                If grp.ParentID = Group.ID And grp.ID <> Group.ID Then
                    ' Each subgroup starts with no condition written, so its first condition is
                    ' not preceded by an operator.
                    Dim bsubWhereAdded As Boolean = False
                    sGroupStr = SearchGroupString(cmdFind, grp, bsubWhereAdded, bOrderAdded, sFromSQL, sOrderSQL)
                    ' Subgroups that produce no conditions are skipped, so no empty parentheses
                    ' are written.
                    If sGroupStr.Length > 0 Then
                        If SubgroupStr.Length > 0 Then
                            If Group.Logical = SearchParameterGroup.LogicalOperationEnum.AndOperation Then
                                SubgroupStr.Append(" AND ")
                            ElseIf Group.Logical = SearchParameterGroup.LogicalOperationEnum.OrOperation Then
                                SubgroupStr.Append(" OR ")
                            Else
                                SubgroupStr.Append(" AND NOT ")
                            End If
                        End If
                        ' For example, a core And group with conditions W1 and W2 and an Or
                        ' subgroup with W3 and W4 yields "W1 AND W2 AND (W3 OR W4)".
                        SubgroupStr.Append("(" & sGroupStr & ")")
                    End If
                End If
            Next

            'Now combine core group with any subgroup criteria
            If SubgroupStr.Length > 0 Then
                ' When the group has no conditions of its own, the subgroup text stands alone with
                ' no leading operator.
                If Not bWhereAdded Then
                    bWhereAdded = True
                Else
                    If Group.Logical = SearchParameterGroup.LogicalOperationEnum.AndOperation Then
                        bStr.Append(" AND ")
                    ElseIf Group.Logical = SearchParameterGroup.LogicalOperationEnum.OrOperation Then
                        bStr.Append(" OR ")
                    Else
                        bStr.Append(" AND NOT ")
                    End If
                End If
                bStr.Append(SubgroupStr.ToString)
            End If
        End SyncLock

        Return bStr.ToString
    End Function

    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter)
        DBSelectQuery(ClearRecords, ds, da, -1)
    End Sub

    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter, ByVal Top As Integer)
        DBSelectQuery(ClearRecords, ds, da, Top, False)
    End Sub

    ''' <summary>
    ''' Turns the pending criteria into a SELECT built from the adapter's own SelectCommand text,
    ''' swaps it in, fills ds, then restores the adapter's command and clears all criteria even on
    ''' error. The SELECT text must begin with "SELECT " followed by the fields, " FROM " and the
    ''' table.
    ''' </summary>
    Public Sub DBSelectQuery(ByVal ClearRecords As Boolean, ByVal ds As DataSet, ByVal da As SqlClient.SqlDataAdapter, ByVal Top As Integer, ByVal Distinct As Boolean)

        Dim cmdFind As New SqlClient.SqlCommand
        Dim bSaveCommand As SqlClient.SqlCommand
        Dim sFromSQL As New Text.StringBuilder
        Dim sWhereSQL As New Text.StringBuilder
        Dim sOrderSQL As New Text.StringBuilder
        Dim iSQLType As Integer
        Dim bWhereAdded As Boolean
        Dim bOrderAdded As Boolean
        Dim grp As SearchParameterGroup
        Dim bGroupFound As Boolean

        SyncLock _ThreadLock

            Try
                ' Without ClearRecords the fetched rows are merged into what ds already holds.
                If ClearRecords Then
                    ds.Clear()
                End If
                ' Restarts generated group IDs for the criteria of the next query, since the
                ' criteria lists are emptied in the Finally below.
                _LastGroupID = 0

                'Find out if there is a core group (ie, ID = 0)
                For Each sGrp As SearchParameterGroup In _SearchCriteriaGroups
                    ' When no group has ID 0 the loop leaves grp at the last group, and the check
                    ' below replaces it with a new And core group, so criteria added with GroupID
                    ' 0 and no explicit core group are ANDed.
                    grp = sGrp
                    If grp.ID = 0 Then
                        bGroupFound = True
                        Exit For
                    End If
                Next

                'If not add one.  Each query will be wrapped in a group.
                If Not bGroupFound Then
                    grp = New SearchParameterGroup
                    grp.Logical = SearchParameterGroup.LogicalOperationEnum.AndOperation
                    grp.ID = 0
                    grp.ParentID = 0
                End If
                sWhereSQL.Append(SearchGroupString(cmdFind, grp, bWhereAdded, bOrderAdded, sFromSQL, sOrderSQL))

                If sWhereSQL.Length > 0 Then
                    ' Inserted once at the start, and only when some condition was written, so a
                    ' query with no criteria gets no WHERE.
                    sWhereSQL.Insert(0, " WHERE ", 1)
                End If

                'Now build a SQL Command for the SELECT
                Dim bldrFieldNotation As New Text.StringBuilder
                ' With joins, bare field names could be ambiguous, so UpdateFieldNotation prefixes
                ' each field in the SELECT list with the FROM table.
                If IsJoinCriteriaPresent() Then
                    'need to update the field notation
                    bldrFieldNotation.Append(UpdateFieldNotation(da.SelectCommand.CommandText))
                Else
                    'no joins, field notation is fine
                    bldrFieldNotation.Append(da.SelectCommand.CommandText)
                End If
                'This is a real hack. I'm adding the distinct word because adding
                'the join criteria to the select loses the distinct word.
                If Distinct Then bldrFieldNotation = New Text.StringBuilder(bldrFieldNotation.ToString.Insert(7, "DISTINCT "))

                'modifying select clause to support DISTINCT but retain top
                If Top > 0 Then
                    If Distinct = False Then
                        ' Position 7 is just after "SELECT ", so a Top of 5 gives "SELECT TOP 5
                        ' ...".
                        bldrFieldNotation = New Text.StringBuilder(bldrFieldNotation.ToString.Insert(7, "TOP " & Top & " "))
                    Else
                        ' Position 16 is just after the "SELECT DISTINCT " inserted above, so a
                        ' Top of 5 gives "SELECT DISTINCT TOP 5 ...".
                        bldrFieldNotation = New Text.StringBuilder(bldrFieldNotation.ToString.Insert(16, "TOP " & Top & " "))
                    End If
                End If

                ' Joins the field list from the adapter's SELECT, the extra joined tables, the
                ' WHERE text and the ORDER BY text, e.g. "SELECT People.ID FROM People, Orders
                ' WHERE ... ORDER BY ...".
                cmdFind.CommandText = bldrFieldNotation.ToString & sFromSQL.ToString & sWhereSQL.ToString & sOrderSQL.ToString
                cmdFind.CommandType = da.SelectCommand.CommandType
                ' The adapter's connection and transaction are reused, so the query runs in the
                ' same transaction context as the adapter's own command.
                cmdFind.Connection = da.SelectCommand.Connection
                cmdFind.Transaction = da.SelectCommand.Transaction
                cmdFind.CommandTimeout = _Timeout 'in seconds

                'Switch out the select commands
                bSaveCommand = da.SelectCommand
                ' The original command is kept so the Finally can put it back; the adapter
                ' therefore leaves every call with its own SELECT, whatever happened.
                da.SelectCommand = cmdFind

                Try
                    'And finally fill the data set.
                    da.Fill(ds)
                Catch ex As Exception
                    'introducing more information to the exception
                    Dim sException As New Text.StringBuilder
                    ' Gathers each table's row errors and column errors into the message, then
                    ' rethrows with the original exception as InnerException.
                    Dim table As DataTable
                    For Each table In ds.Tables
                        Dim rowErrors() As DataRow = table.GetErrors()
                        sException.Append(table.TableName & " Table Errors:  " & rowErrors.Length)

                        Dim row As DataRow
                        For Each row In rowErrors
                            sException.Append(row.RowError)
                            Dim col As DataColumn
                            For Each col In row.GetColumnsInError
                                sException.Append(col.ColumnName & ": " & row.GetColumnError(col))
                            Next
                            sException.Append(vbNewLine)
                        Next

                        sException.Append(vbNewLine)
                    Next

                    Throw New Exception(sException.ToString, ex)
                End Try

            Finally
                'Switch back the select command
                If bSaveCommand IsNot Nothing Then
                    ' Restored only when the swap took place; after this ResetSelectCriteria
                    ' empties both criteria lists, so each query consumes the criteria added
                    ' before it.
                    da.SelectCommand = bSaveCommand
                End If
                'Clear Search Criteria
                ResetSelectCriteria()
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Builds a SUM over ParamName in the adapter's FROM table with the pending criteria and
    ''' returns it as a Double; a NULL sum, such as when no row matches, returns 0.
    ''' </summary>
    Public Function DBSumQuery(ByVal da As SqlClient.SqlDataAdapter, ByVal ParamName As String) As Double
        Dim cmdFind As New SqlClient.SqlCommand
        Dim sFromSQL As New Text.StringBuilder
        Dim sWhereSQL As New Text.StringBuilder
        Dim sOrderSQL As New Text.StringBuilder
        Dim bWhereAdded As Boolean
        Dim bOrderAdded As Boolean
        Dim grp As SearchParameterGroup
        Dim bGroupFound As Boolean

        Dim valResult As Object
        Dim bOpenedHere As Boolean

        SyncLock _ThreadLock

            Try
                _LastGroupID = 0
                'Find out if there is a core group (ie, ID = 0)
                For Each sGrp As SearchParameterGroup In _SearchCriteriaGroups
                    grp = sGrp
                    If grp.ID = 0 Then
                        bGroupFound = True
                        Exit For
                    End If
                Next

                'If not add one.  Each query will be wrapped in a group.
                If Not bGroupFound Then
                    grp = New SearchParameterGroup
                    grp.Logical = SearchParameterGroup.LogicalOperationEnum.AndOperation
                    grp.ID = 0
                    grp.ParentID = 0
                End If
                sWhereSQL.Append(SearchGroupString(cmdFind, grp, bWhereAdded, bOrderAdded, sFromSQL, sOrderSQL))

                If sWhereSQL.Length > 0 Then
                    sWhereSQL.Insert(0, " WHERE ", 1)
                End If

                'Now build a SQL Command for the SELECT
                Dim sFieldSQL As String
                Dim bldrFieldNotation As New Text.StringBuilder

                'Need to use the actual sum syntax when there is a join in the select statement
                'in order to aggregate properly in a group by clause
                'This would fix integer division truncating of percent calculations
                'if sum is not used.
                sFieldSQL = GenerateSumSelectNotation(da.SelectCommand.CommandText, ParamName)
                ' ORDER BY terms collected by SearchGroupString are not appended here, since the
                ' result is a single aggregate value.
                bldrFieldNotation.Append(sFieldSQL)
                ' For adapter text "SELECT ID, Amount FROM Payments" and ParamName "Amount", this
                ' gives "SELECT SUM(Payments.Amount) FROM Payments" followed by any joined tables
                ' and the WHERE text.
                cmdFind.CommandText = bldrFieldNotation.ToString & sFromSQL.ToString & sWhereSQL.ToString
                cmdFind.CommandType = da.SelectCommand.CommandType
                cmdFind.Connection = da.SelectCommand.Connection
                cmdFind.Transaction = da.SelectCommand.Transaction
                cmdFind.CommandTimeout = _Timeout 'Timeout in seconds

                ' The Finally closes this connection only when it was opened here.
                If cmdFind.Connection.State = ConnectionState.Closed Then
                    'need to open the connection for find
                    cmdFind.Connection.Open()
                    ' Remembered so the Finally closes the connection only if this method opened
                    ' it, leaving a connection the caller opened, or an open transaction's
                    ' connection, untouched.
                    bOpenedHere = True
                End If

                'And finally execute the scalar
                valResult = cmdFind.ExecuteScalar
                ' CType converts numeric results such as Decimal or Integer to Double.
                If valResult.GetType Is GetType(DBNull) Then
                    Return 0
                Else
                    Return CType(valResult, Double)
                End If

            Finally
                'close connection for find
                If cmdFind IsNot Nothing AndAlso cmdFind.Connection IsNot Nothing AndAlso cmdFind.Connection.State <> ConnectionState.Closed AndAlso bOpenedHere Then
                    cmdFind.Connection.Close()
                End If
                'Clear Search Criteria
                ResetSelectCriteria()
            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Same pipeline as DBSumQuery but with COUNT, so only non-NULL values of ParamName are
    ''' counted, and the result is converted to Integer.
    ''' </summary>
    Public Function DBCountQuery(ByVal da As SqlClient.SqlDataAdapter, ByVal ParamName As String) As Integer
        Dim cmdFind As New SqlClient.SqlCommand
        Dim sFromSQL As New Text.StringBuilder
        Dim sWhereSQL As New Text.StringBuilder
        Dim sOrderSQL As New Text.StringBuilder
        Dim bWhereAdded As Boolean
        Dim bOrderAdded As Boolean
        Dim grp As SearchParameterGroup
        Dim bGroupFound As Boolean

        Dim valResult As Object
        Dim bOpenedHere As Boolean

        SyncLock _ThreadLock

            Try
                _LastGroupID = 0
                'Find out if there is a core group (ie, ID = 0)
                For Each sGrp As SearchParameterGroup In _SearchCriteriaGroups
                    grp = sGrp
                    If grp.ID = 0 Then
                        bGroupFound = True
                        Exit For
                    End If
                Next

                'If not add one.  Each query will be wrapped in a group.
                If Not bGroupFound Then
                    grp = New SearchParameterGroup
                    grp.Logical = SearchParameterGroup.LogicalOperationEnum.AndOperation
                    grp.ID = 0
                    grp.ParentID = 0
                End If
                sWhereSQL.Append(SearchGroupString(cmdFind, grp, bWhereAdded, bOrderAdded, sFromSQL, sOrderSQL))

                If sWhereSQL.Length > 0 Then
                    sWhereSQL.Insert(0, " WHERE ", 1)
                End If

                'Now build a SQL Command for the SELECT
                Dim sFieldSQL As String
                Dim bldrFieldNotation As New Text.StringBuilder
                sFieldSQL = GenerateCountSelectNotation(da.SelectCommand.CommandText, ParamName)
                bldrFieldNotation.Append(sFieldSQL)
                ' ORDER BY terms are dropped here, as in DBSumQuery.
                cmdFind.CommandText = bldrFieldNotation.ToString & sFromSQL.ToString & sWhereSQL.ToString
                cmdFind.CommandType = da.SelectCommand.CommandType
                cmdFind.Connection = da.SelectCommand.Connection
                cmdFind.Transaction = da.SelectCommand.Transaction
                cmdFind.CommandTimeout = _Timeout 'Timeout in seconds

                If cmdFind.Connection.State = ConnectionState.Closed Then
                    'need to open the connection for find
                    cmdFind.Connection.Open()
                    bOpenedHere = True
                End If

                'And finally execute the scalar
                valResult = cmdFind.ExecuteScalar
                If valResult.GetType Is GetType(DBNull) Then
                    Return 0
                Else
                    Return CType(valResult, Integer)
                End If

            Finally
                'close connection for find
                If cmdFind IsNot Nothing AndAlso cmdFind.Connection IsNot Nothing AndAlso cmdFind.Connection.State <> ConnectionState.Closed AndAlso bOpenedHere Then
                    cmdFind.Connection.Close()
                End If
                'Clear Search Criteria
                ResetSelectCriteria()
            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Takes the table from the text after " FROM " in the adapter's SELECT and counts ParamName in
    ''' it, e.g. "SELECT ID, Name FROM People" with "ID" gives "SELECT Count(People.ID) FROM
    ''' People".
    ''' </summary>
    Private Function GenerateCountSelectNotation(ByVal SelectQuery As String, ByVal CountParameter As String) As String
        Dim sField As String
        Dim arList As String()
        Dim sSelectClause As String
        Dim sFromClause As String
        Dim sSelect As String

        sSelect = SelectQuery
        ' Skips the seven characters of "SELECT ", so the text must begin that way with a single
        ' space.
        sField = SelectQuery.Substring(7)
        arList = sField.Replace(" FROM ", "|").Split(CChar("|"))

        Dim arParams As String()
        ' Splitting on " FROM " through a "|" placeholder puts the field list in element 0 and the
        ' table in element 1; a "|" already in the query adds further splits.
        arParams = sField.Replace(" FROM ", "|").Split(CChar("|"))
        If arParams.Length >= 1 Then
            sFromClause = arParams(1).Trim
            sSelect = "SELECT Count(" & sFromClause & "." & CountParameter & ") FROM " & sFromClause
        End If

        Return sSelect
    End Function

    ''' <summary>
    ''' Same parsing as GenerateCountSelectNotation, producing SUM instead of Count.
    ''' </summary>
    Private Function GenerateSumSelectNotation(ByVal SelectQuery As String, ByVal SumParameter As String) As String
        Dim sField As String
        Dim arList As String()
        Dim sSelectClause As String
        Dim sFromClause As String
        Dim sSelect As String

        sSelect = SelectQuery
        sField = SelectQuery.Substring(7)
        arList = sField.Replace(" FROM ", "|").Split(CChar("|"))

        Dim arParams As String()
        arParams = sField.Replace(" FROM ", "|").Split(CChar("|"))
        If arParams.Length >= 1 Then
            sFromClause = arParams(1).Trim
            sSelect = "SELECT SUM(" & sFromClause & "." & SumParameter & ") FROM " & sFromClause
        End If

        Return sSelect
    End Function

    ''' <summary>
    ''' Prefixes every field in the SELECT list with the FROM table, so "SELECT ID, Name FROM
    ''' People" becomes "SELECT People.ID, People.Name FROM People"; the part after " FROM " must be
    ''' a bare table name, since all of it is used as the prefix.
    ''' </summary>
    Private Function UpdateFieldNotation(ByRef SelectQuery As String) As String
        Dim sField As String
        Dim sSelectClause As String
        Dim sFromClause As String
        Dim arParams As String()
        Dim param As String
        Dim arResultParams As String()
        Dim bFirst As Boolean

        Dim sSelect As String
        Dim Result As New Text.StringBuilder
        sSelect = SelectQuery
        sField = SelectQuery.Substring(7)

        arParams = sField.Replace(" FROM ", "|").Split(CChar("|"))
        If arParams.Length >= 1 Then
            sSelectClause = arParams(0).Trim
            sFromClause = arParams(1).Trim
            ' Fields are split on commas, so a field expression that contains a comma is split
            ' into pieces.
            arResultParams = sSelectClause.Split(CChar(","))
            bFirst = True
            For Each param In arResultParams
                If bFirst Then
                    bFirst = False
                Else
                    Result.Append(", ")
                End If
                Result.Append(sFromClause & "." & param.Trim)
            Next
            sSelect = "SELECT " & Result.ToString & " FROM " & sFromClause
        End If

        Return sSelect

    End Function

    ''' <summary>
    ''' Empties both criteria lists; the criteria queries call it in their Finally, and a caller can
    ''' call it to drop added criteria without running a query.
    ''' </summary>
    Sub ResetSelectCriteria()
        SyncLock _ThreadLock
            _SearchCriteria.Clear()
            _SearchCriteriaGroups.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Compares trimmed, upper-cased safe names together with Index, so "Name" with Index 0 clashes
    ''' with " name " with Index 0 but not with Index 1.
    ''' </summary>
    Private Function SelectParamNameTaken(ByRef Param As SearchParameter) As Boolean
        'Test if an select parameter with this name has already been added.
        'Lock the arraylist against changes while testing.
        SyncLock _ThreadLock
            Dim existing As SearchParameter
            For Each existing In _SearchCriteria
                If (existing.SafeParamName.Trim.ToUpper = _
                  Param.SafeParamName().Trim.ToUpper) And _
                  (existing.Index = Param.Index) Then
                    Return True
                End If
            Next
        End SyncLock
        Return False

    End Function

    Public Sub AddJoinParameter(ByVal TableDotFieldName As String, ByVal JoinTableDotFieldName As String)
        'Adds a join clause e.g. TableDotFieldName = JoinTableDotFieldName
        'A join clause can be added to a select statement.
        'This method adds the join table name as the ParamName and zero as the ParamValue
        'It also sets the test criteria to eNoTest
        'Then it adds the criteria for the join field passing in the TableDotFieldName and the target JoinTableDotFieldName.
        'This is an explicit join on specific fields.
        'You can instead do an implicit join on tables only e.g. = TableDotFieldName = JoinTableDotFieldName.TableDotFieldName.
        'To do this just set the ParamName and ParamValue to the Other Table.OtherField.

        'Note: select command text cannot have spaces in the table name.
        'Also, this won't work if you have left is nothing or join bypass turned off
        Dim sJoinTable As String
        Dim arFields() As String

        'Adjust Join criteria to add table after Where criteria on Joined table
        'otherwise there will be an error on Select Distinct due to Order By statements.
        arFields = JoinTableDotFieldName.Split(CType(".", Char))
        ' For "Orders.CustomerID" the join table is "Orders"; the first parameter below puts
        ' Orders in the FROM list, and the second sets the join condition between the two fields.
        sJoinTable = arFields(0)
        AddSelectParameter(sJoinTable, "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.None, True)
        AddSelectParameter(TableDotFieldName, JoinTableDotFieldName, SearchParameter.ParamTestEnum.JoinField, SearchParameter.OrderCriteriaEnum.None, False)
    End Sub

    ''' <summary>
    ''' The Index rises until the name and index pair is unused, so a third criterion on the same
    ''' name gets Index 2. GroupID 0 is the core group. With the test left out the parameter
    ''' tests Equal, or, given an order, only sorts.
    ''' </summary>
    Public Sub AddSelectParameter(ByVal Name As String, ByVal Value As Object, Optional ByVal Test As SearchParameter.ParamTestEnum = CType(-1, SearchParameter.ParamTestEnum), _
                                  Optional ByVal Order As SearchParameter.OrderCriteriaEnum = SearchParameter.OrderCriteriaEnum.None, Optional ByVal IsJoin As Boolean = False, Optional ByVal GroupID As Long = 0)
        ' Builds one SearchParameter and appends it to the pending criteria; nothing runs until a
        ' DBSelectQuery, DBSumQuery or DBCountQuery call.
        Dim param As New SearchParameter
        SyncLock _ThreadLock
            'Set the default ParameterCriteria values
            param.ParamName = Name
            param.ParamValue = Value
            ' The default of -1 marks a left-out test; any test value of zero or more is kept as
            ' given.
            param.WhereTest = If(Test >= 0, Test, If(Order = SearchParameter.OrderCriteriaEnum.None, SearchParameter.ParamTestEnum.Equal, SearchParameter.ParamTestEnum.NoTest))
            param.OrderCriteria = Order
            param.Index = 0
            ' GroupID must be 0 for the core group or the ID of a group added with AddSelectGroup;
            ' a parameter whose group cannot be reached from the core group is never written into
            ' the query.
            param.GroupID = GroupID
            'Check to see if this parameter selection has already been added.
            'When using this to examine 2 tables that have a field in common
            'e.g. "SELECT MyTable.MyField, MyTable.AnotherTable.MyField FROM MyTable, AnotherTable
            'you MUST set the Index to 1 on the second (AnotherTable) record
            While SelectParamNameTaken(param)
                ' The name-and-index check repeats until a free index is found, which keeps the
                ' generated @ parameter names distinct.
                param.Index += 1
            End While

            If IsJoin Then
                param.JoinCriteria = SearchParameter.JoinCriteriaEnum.AddTable
            End If
            _SearchCriteria.Add(param)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Adds a group with a caller-chosen ID; GroupID 0 with ParentID 0 replaces the default And
    ''' core group with one using Logical, since the queries look for ID 0 first.
    ''' </summary>
    Public Sub AddSelectGroup(ByVal GroupID As Long, ByVal ParentID As Long, ByVal Logical As SearchParameterGroup.LogicalOperationEnum)
        Dim grp As New SearchParameterGroup
        SyncLock _ThreadLock
            'Set the group properties
            grp.ID = GroupID
            grp.ParentID = ParentID
            grp.Logical = Logical
            _SearchCriteriaGroups.Add(grp)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Adds a group with the next generated ID and returns it, for use as the GroupID of parameters
    ''' and the ParentID of nested groups; IDs passed to the other overload are not checked against
    ''' this counter.
    ''' </summary>
    Public Function AddSelectGroup(ByVal ParentID As Long, ByVal Logical As SearchParameterGroup.LogicalOperationEnum) As Long
        Dim grp As New SearchParameterGroup
        SyncLock _ThreadLock
            _LastGroupID += 1
            'Set the group properties
            grp.ID = _LastGroupID
            grp.ParentID = ParentID
            grp.Logical = Logical
            _SearchCriteriaGroups.Add(grp)
            Return grp.ID
        End SyncLock
    End Function

    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket, so my]db becomes [my]]db].
    ''' </summary>
    Private Function QuoteName(ByVal Name As String) As String
        Return "[" & Replace(Name, "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Doubles single quotes for use inside a quoted T-SQL literal, so O'Hara becomes O''Hara; the
    ''' caller adds the enclosing quotes.
    ''' </summary>
    Private Function QuoteLiteral(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Takes a copy-only full backup named after the database in BackupPath before dropping it; if
    ''' the backup throws, the drop does not run.
    ''' </summary>
    Public Function Drop(ByVal DBName As String, ByVal BackupPath As String, ByVal BackupPassword As String) As Long
        SyncLock _ThreadLock
            Backup(DBName, "", BackupPath, BackupPassword)
            SQLNonQueryNoTimeout("DROP DATABASE " & QuoteName(DBName))
        End SyncLock
    End Function

    Public Function Backup(ByVal DBName As String, ByVal BackupFilename As String, ByVal Path As String, ByVal Password As String) As Long
        Return Backup(DBName, BackupFilename, Path, Password, True)
    End Function

    ''' <summary>
    ''' The shorter overload passes True for CopyOnly.
    ''' </summary>
    Public Function Backup(ByVal DBName As String, ByVal BackupFilename As String, ByVal Path As String, ByVal Password As String, ByVal CopyOnly As Boolean) As Long
        Dim sBackupFile As String
        Dim NewFileName As String = ""
        SyncLock _ThreadLock
            ' A bare drive such as "D:" gets a backslash, since Path.Combine("D:", "x.bak") would
            ' give the drive-relative "D:x.bak".
            If Path.Chars(Path.Length - 1) = ":" Then
                Path = Path & "\"
            End If

            If BackupFilename.Trim.Length > 0 Then
                NewFileName = BackupFilename
            Else
                ' With no file name given, the backup is written as the database name plus ".bak",
                ' e.g. Sales.bak.
                NewFileName = DBName & ".bak"
            End If

            'Need to make sure we have the correct path
            sBackupFile = IO.Path.Combine(Path, NewFileName)
            ' The whole path sits inside a quoted T-SQL literal, so its single quotes are doubled.
            sBackupFile = sBackupFile.Replace("'", "''")
            If CopyOnly Then
                ' WITH FORMAT writes a new media header, so an existing file at this path is
                ' overwritten rather than appended to.
                SQLNonQueryNoTimeout("BACKUP DATABASE " & QuoteName(DBName) & " To Disk='" & sBackupFile & "' WITH FORMAT, COPY_ONLY")
            Else
                SQLNonQueryNoTimeout("BACKUP DATABASE " & QuoteName(DBName) & " To Disk='" & sBackupFile & "' WITH FORMAT")
            End If
        End SyncLock
    End Function

    Public Sub BackupDifferential(ByVal DBName As String, ByVal BackupFilename As String, ByVal Path As String)
        BackupDifferential(DBName, BackupFilename, Path, True)
    End Sub

    ''' <summary>
    ''' Same path handling as Backup, writing a differential backup; its default name is the same
    ''' database-name ".bak" file that a full backup defaults to.
    ''' </summary>
    Public Sub BackupDifferential(ByVal DBName As String, ByVal BackupFilename As String, ByVal Path As String, ByVal CopyOnly As Boolean)
        Dim sBackupFilename As String
        Dim NewFileName As String = ""
        SyncLock _ThreadLock
            If Path.Chars(Path.Length - 1) = ":" Then
                Path = Path & "\"
            End If

            If BackupFilename.Trim.Length > 0 Then
                NewFileName = BackupFilename
            Else
                NewFileName = DBName & ".bak"
            End If

            'Need to make sure we have the correct path
            sBackupFilename = IO.Path.Combine(Path, NewFileName)
            sBackupFilename = sBackupFilename.Replace("'", "''")
            If CopyOnly Then
                SQLNonQueryNoTimeout("BACKUP DATABASE " & QuoteName(DBName) & " To Disk='" & sBackupFilename & "' WITH DIFFERENTIAL, COPY_ONLY")
            Else
                SQLNonQueryNoTimeout("BACKUP DATABASE " & QuoteName(DBName) & " To Disk='" & sBackupFilename & "' WITH DIFFERENTIAL")
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Backs up the log to the database name plus "log.bak" in Path, then shrinks a fixed logical
    ''' log file whose name is not derived from DBName, in the connection's current database.
    ''' </summary>
    Public Sub ShrinkLog(ByVal DBName As String, ByVal Path As String)
        Dim sBackupPath As String

        SyncLock _ThreadLock
            If Path.Chars(Path.Length - 1) = ":" Then
                Path = Path & "\"
            End If

            'Need to make sure we have the correct path
            sBackupPath = IO.Path.Combine(Path, DBName & "log.bak")

            ' A SqlException from the log backup is swallowed so the shrink steps still run; other
            ' exception types propagate.
            Try
                SQLNonQueryNoTimeout("BACKUP LOG " & QuoteName(DBName) & " TO DISK = '" & QuoteLiteral(sBackupPath) & "'")
            Catch ex As SqlClient.SqlException
                'This caues failure if a backup is already running.
            End Try
            'flat out shrink calls on this SQL Server 2008 R2 do not work
            SQLNonQueryNoTimeout("DBCC SHRINKFILE ('PelnoLioBlank_L', TRUNCATEONLY)")
            ' Runs a second shrink without TRUNCATEONLY, suppressing informational messages.
            SQLNonQueryNoTimeout("DBCC SHRINKFILE ('PelnoLioBlank_L') WITH NO_INFOMSGS")
            'Running backup during this process is not practical.

        End SyncLock

    End Sub

    Public Sub BackupLog(ByVal DBName As String, ByVal BackupFilename As String, ByVal Path As String)
        BackupLog(DBName, BackupFilename, Path, True)
    End Sub

    ''' <summary>
    ''' Same path handling as Backup; the default name ends in ".trn", and with no FORMAT option
    ''' repeated backups to one file append to it.
    ''' </summary>
    Public Sub BackupLog(ByVal DBName As String, ByVal BackupFilename As String, ByVal Path As String, ByVal CopyOnly As Boolean)
        Dim sBackupFilename As String
        Dim NewFileName As String = ""

        SyncLock _ThreadLock

            If Path.Chars(Path.Length - 1) = ":" Then
                Path = Path & "\"
            End If

            If BackupFilename.Trim.Length > 0 Then
                NewFileName = BackupFilename
            Else
                NewFileName = DBName & ".trn"
            End If

            'Need to make sure we have the correct path
            sBackupFilename = IO.Path.Combine(Path, NewFileName)
            sBackupFilename = sBackupFilename.Replace("'", "''")
            If CopyOnly Then
                SQLNonQueryNoTimeout("BACKUP LOG " & QuoteName(DBName) & " To Disk='" & sBackupFilename & "' WITH COPY_ONLY")
            Else
                SQLNonQueryNoTimeout("BACKUP LOG " & QuoteName(DBName) & " To Disk='" & sBackupFilename & "'")
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Creates the event source in the Application log on first use, then writes Message with the
    ''' given entry type.
    ''' </summary>
    Public Sub SystemEvent(ByVal Type As System.Diagnostics.EventLogEntryType, ByVal Message As String)
        SyncLock _ThreadLock
            If Not System.Diagnostics.EventLog.SourceExists("TFData") Then
                System.Diagnostics.EventLog.CreateEventSource("TFData", "Application")
            End If

            Using myLog As New System.Diagnostics.EventLog("Application")
                myLog.Source = "TFData"
                myLog.WriteEntry(Message, Type)
            End Using
        End SyncLock
    End Sub

    ''' <summary>
    ''' Restores a full backup into DBName with its data and log files moved to DBPath, first with
    ''' Password and, when the server reports a password failure, again without it.
    ''' </summary>
    Public Function Restore(ByVal DBName As String, ByVal DBPath As String, ByVal BackupFilePath As String, ByVal Password As String, ByVal IsTestRestore As Boolean) As Long
        SyncLock _ThreadLock
            Dim sBackupFile As String
            Dim Key As String
            Dim sParts() As String = Nothing
            sParts = BackupFilePath.Split("\.".ToCharArray, 15)
            Key = sParts(sParts.Length - 2)
            sBackupFile = BackupFilePath
            'restore here now
            Dim BackupFile As New System.IO.FileInfo(sBackupFile)
            'Password should not be allowed to be null anymore
            'if it is, assume it is not password protected
            Try
                ' The MOVE clauses place the backup's two logical files at DBPath\DBName.mdf and
                ' DBPath\DBName.ldf; every literal part is quote-doubled.
                SQLNonQueryNoTimeout("RESTORE DATABASE " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(sBackupFile) & "' WITH RECOVERY, PASSWORD = '" & QuoteLiteral(Password) & "', MOVE 'PelnoLioBlank_D' TO '" & QuoteLiteral(DBPath) & "\" & QuoteLiteral(DBName) & ".mdf', MOVE 'PelnoLioBlank_L' TO '" & QuoteLiteral(DBPath) & "\" & QuoteLiteral(DBName) & ".ldf'")
            Catch ex As Exception
                'PostX5 fails if password is used for a password-less backup
                If ex.Message.StartsWith("Access is denied due to a password failure") Then
                    ' Only an error whose message begins with this text leads to the retry without
                    ' PASSWORD; any other error is rethrown.
                    SQLNonQueryNoTimeout("RESTORE DATABASE " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(sBackupFile) & "' WITH RECOVERY, MOVE 'PelnoLioBlank_D' TO '" & QuoteLiteral(DBPath) & "\" & QuoteLiteral(DBName) & ".mdf', MOVE 'PelnoLioBlank_L' TO '" & QuoteLiteral(DBPath) & "\" & QuoteLiteral(DBName) & ".ldf'")
                Else
                    Throw ex
                End If
            End Try
            Try
                ' Registry rows are removed only when IsTestRestore is False, and any failure in
                ' that step is ignored, so the restore still returns normally.
                If IsTestRestore = False Then
                    'Now remove any information from the Registry table that should not be test restored
                    RemoveSensitiveOptions(DBName)
                End If
            Catch testex As Exception

            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Replays a backup chain from one folder: the first full backup, then optionally the first
    ''' differential, then every log backup, keeping the database restoring until the last step.
    ''' </summary>
    Public Function RestoreWithTransactions(ByVal DBName As String, ByVal DBPath As String, ByVal BackupFolderPath As String, ByVal IsTestRestore As Boolean) As Long
        SyncLock _ThreadLock
            ' A missing folder skips the restore without error, and the Registry clean-up below
            ' still runs.
            If System.IO.Directory.Exists(BackupFolderPath) Then

                'Look for Full, Diff and Log Files
                Try
                    Dim ariFull() As String = System.IO.Directory.GetFiles(BackupFolderPath, "*_Full.bak")
                    If ariFull.Length > 0 Then
                        Dim ariDiff() As String = System.IO.Directory.GetFiles(BackupFolderPath, "*_Diff.bak")
                        Dim ariLogs() As String = System.IO.Directory.GetFiles(BackupFolderPath, "*_Log.bak")

                        ' NORECOVERY leaves the database able to accept the differential and log
                        ' backups that follow.
                        SQLNonQueryNoTimeout("RESTORE DATABASE " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(ariFull(0)) & "' WITH NORECOVERY, MOVE 'PelnoLioBlank_D' TO '" & QuoteLiteral(DBPath) & "\" & QuoteLiteral(DBName) & ".mdf', MOVE 'PelnoLioBlank_L' TO '" & QuoteLiteral(DBPath) & "\" & QuoteLiteral(DBName) & ".ldf'")

                        'Restore Differential
                        If ariDiff.Length > 0 Then
                            ' The differential recovers the database itself only when no log files
                            ' follow; otherwise the last log does.
                            If ariLogs.Length > 0 Then
                                'Restore with No Recovery
                                SQLNonQueryNoTimeout("RESTORE DATABASE " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(ariDiff(0)) & "' WITH NORECOVERY")
                            Else
                                'Restore with Recovery
                                SQLNonQueryNoTimeout("RESTORE DATABASE " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(ariDiff(0)) & "' WITH RECOVERY")
                            End If
                        End If

                        'Now loop through folder.  They are numeric so sort will return them in the correct order.
                        System.Array.Sort(ariLogs)

                        ' Log files are sorted as strings and replayed in that order; with three
                        ' logs, the first two use NORECOVERY and the third uses RECOVERY.
                        For i As Integer = 0 To ariLogs.Length - 1
                            If i < ariLogs.Length - 1 Then
                                'Restore without recovery
                                SQLNonQueryNoTimeout("RESTORE LOG " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(ariLogs(i)) & "' WITH NORECOVERY")
                            Else
                                'Restore and recover
                                SQLNonQueryNoTimeout("RESTORE LOG " & QuoteName(DBName) & " From Disk='" & QuoteLiteral(ariLogs(i)) & "' WITH RECOVERY")
                            End If
                        Next
                    Else
                        'There is no full backup.  has to fail
                        Throw New System.Exception("A full backup is required to restore a database.")
                    End If
                Catch ex As Exception
                    ' Only the original message is carried into the new exception; its type and
                    ' stack are not kept.
                    Throw New System.Exception("Error restoring Lockdown Backup with transactions: " & ex.Message)
                End Try

            End If

            Try
                If IsTestRestore = False Then
                    'Now remove any information from the Registry table that should not be test restored
                    RemoveSensitiveOptions(DBName)
                End If
            Catch testex As Exception

            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Deletes a fixed set of named rows from the restored database's Registry table, one statement
    ''' each; the three-part name targets DBName whatever the connection's current database is.
    ''' </summary>
    Private Sub RemoveSensitiveOptions(ByVal DBName As String)
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'PhoneServerAddress';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'PhoneSiteCode';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'CreditCardCode';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'CurrentLANDAVELInterface';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'LANVAVIODebitInterfaceEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'RALSAVIADebitInterfaceEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'CysaRiaWSInterfaceEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'PhoneICSPhoneTimeInterface';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'UploadCommissionFees';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'UploadBankingFee1';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'DebitCardsEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'CalbemexWebDebitServiceEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'PhoneLatticeDebitTimeEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'PartnerCode';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'CustomerOrderUploadsEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'PhoneRenmerenDebitTimeEnabled';")
        SQLNonQueryNoTimeout("DELETE FROM " & QuoteName(DBName) & ".dbo.Registry where name = 'LockdownTransferAccessToken';")

    End Sub

    Public Function ArchiveDatabasee() As Long
        Dim sSQL As String
        ' Runs as one batch in the connection's current database: deletes transactional and
        ' contact data, sets all account balances to 0, removes entities in group 4, and finally
        ' removes accounts whose entity no longer exists, so that last delete depends on the
        ' Entities delete before it.
        sSQL = "DELETE FROM InterfaceTransactionDetails;" & _
               "DELETE FROM Transactions;" & _
               "DELETE FROM TransactionDetails;" & _
               "DELETE FROM Journal;" & _
               "DELETE FROM InventoryDetails;" & _
               "DELETE FROM HandheldTransactions;" & _
               "DELETE FROM CustomerEntities;" & _
               "UPDATE ACCOUNTS SET Balance = 0;" & _
               "DELETE FROM Entities WHERE EntityGroup = 4;" & _
               "DELETE FROM Contacts;" & _
               "DELETE FROM EntityHistory;" & _
               "DELETE FROM Invoices;" & _
               "DELETE FROM InvoiceDetails;" & _
               "DELETE FROM AutoTransactions;" & _
               "DELETE FROM IVRCalls;" & _
               "DELETE FROM PerDiem;" & _
               "DELETE FROM Preorders;" & _
               "DELETE FROM Reconciles;" & _
               "DELETE FROM RestrictionAssignments;" & _
               "DELETE FROM SavedTransactions;" & _
               "DELETE FROM CommunicationLinks;" & _
               "DELETE FROM DebitReleases;" & _
               "DELETE FROM JobAssignments;" & _
               "DELETE FROM KioskTransactions;" & _
               "DELETE FROM PayrollDetails;" & _
               "DELETE FROM PendingCashLoads;" & _
               "DELETE FROM ResidentProperty WHERE EntityID <> 0;" & _
               "DELETE FROM WorkSignouts;" & _
               "DELETE FROM Accounts WHERE EntityID > 0 AND EntityID NOT IN (SELECT EntityID FROM Entities);"
        SQLNonQueryNoTimeout(sSQL)
    End Function

    ''' <summary>
    ''' Gets SQL Date
    ''' </summary>
    ''' <returns>Date</returns>
    Public Function GetSQLDate() As DateTime
        ' Supported only for SQL Server; other providers throw NotImplementedException naming the
        ' provider's numeric value.
        Dim sSQL As String
        If _Provider = clDatabase.DataProviderType.SQLSERVER Then
            sSQL = "SELECT GetDate()"
        Else
            Throw New NotImplementedException(String.Concat("GetDate not implemented for ", CInt(_Provider)))
        End If

        ' The server's current date and time, converted from the scalar result to DateTime.
        Return SQLScalar(sSQL)
    End Function

    Public Function GetDatabaseExists(ByVal DBName As String) As Boolean
        Dim bReturn As Boolean = False
        Dim sSql As String = String.Empty
        If _Provider = DataProviderType.SQLSERVER Then
            sSql = "SELECT database_id FROM sys.databases WHERE name=@DBName"
        Else
            Throw New NotImplementedException("GetDatabaseExists not implemented for " & _Provider)
        End If

        ' A null DBName is sent as an empty string; the name travels as a parameter, not as part
        ' of the SQL text.
        Dim iCheck As Object = SQLScalar(sSql, New SqlClient.SqlParameter() {New SqlClient.SqlParameter("@DBName", CObj(If(DBName, String.Empty)))})
        ' Nothing means no row matched, that is, no database with that name.
        If iCheck Is Nothing Then
            bReturn = False
        Else
            Dim iCount As Integer = CType(iCheck, Integer)
            ' Any database_id above zero counts as existing.
            If iCount > 0 Then
                bReturn = True
            Else
                bReturn = False
            End If
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Get the database engine version
    ''' </summary>
    ''' <returns>Version</returns>
    Public Function GetDatabaseEngineVersion() As String
        Dim sSql As String

        ' SQL Server only; other providers throw NotImplementedException.
        If _Provider = clDatabase.DataProviderType.SQLSERVER Then
            sSql = "SELECT SERVERPROPERTY('ProductVersion')"
        Else
            Throw New NotImplementedException
        End If

        ' Returns the product version text the server reports.
        Return SQLScalar(sSql)
    End Function

    Public Function ScheduleBackup(ByVal Path As String, ByVal Time As DateTime) As Long
    End Function

    ''' <summary>
    ''' Attaches the given data and log files as DBName through sp_attach_db, passing all three
    ''' values as parameters.
    ''' </summary>
    Public Function Attach(ByVal DBName As String, ByVal MDFFile As String, ByVal LDFFile As String) As Boolean
        SyncLock _ThreadLock
            Dim sSql As String = "EXEC sp_attach_db @dbname = @DBName, @filename1 = @MDFFile, @filename2 = @LDFFile"
            Dim Parameters As New ArrayList
            Parameters.Add(New SqlClient.SqlParameter("@DBName", CObj(If(DBName, String.Empty))))
            Parameters.Add(New SqlClient.SqlParameter("@MDFFile", CObj(If(MDFFile, String.Empty))))
            Parameters.Add(New SqlClient.SqlParameter("@LDFFile", CObj(If(LDFFile, String.Empty))))
            SQLNonQuery(sSql, False, Parameters)
        End SyncLock
    End Function

    ''' <summary>
    ''' Detaches DBName through sp_detach_db, with the database name passed as a parameter.
    ''' </summary>
    Public Function Detach(ByVal DBName As String) As Boolean
        SyncLock _ThreadLock
            Dim sSql As String = "EXEC sp_detach_db @dbname = @DBName, @skipchecks = False"
            Dim Parameters As New ArrayList
            Parameters.Add(New SqlClient.SqlParameter("@DBName", CObj(If(DBName, String.Empty))))
            SQLNonQuery(sSql, False, Parameters)
        End SyncLock
    End Function

    ''' <summary>
    ''' Loops through all tables and rebuilds the indexes
    ''' </summary>
    Public Function RebuildIndexes(ByVal DBName As String) As Boolean
        ' Only SQL Server has an implementation; ODBC, OLE DB and any other provider throw
        ' NotImplementedException.
        Select Case _Provider
            Case DataProviderType.ODBC
                Throw New NotImplementedException
            Case DataProviderType.OLEDB
                Throw New NotImplementedException
            Case DataProviderType.SQLSERVER
                Return RebuildSQLServerIndexes(DBName)
            Case Else
                Throw New NotImplementedException
        End Select
    End Function

    ''' <summary>
    ''' Perform our SQL Server Rebuild Indexes
    ''' Loops through all the tables on the Index and runs a Rebuild Commmand on the index.
    ''' </summary>
    Private Function RebuildSQLServerIndexes(ByVal DBname As String) As Boolean
        Dim Sql As String

        ' The table cursor is declared through dynamic SQL because the database name must be part
        ' of the query text; QuoteName brackets it and QuoteLiteral then doubles its single
        ' quotes, since it sits inside the @cmd string literal. Each fetched name is
        ' catalog.schema.table, and every index on that table is rebuilt in turn.
        Sql = "DECLARE @Table VARCHAR(255) " & vbCrLf & _
              "DECLARE @cmd NVARCHAR(500) " & vbCrLf & _
              "BEGIN" & vbCrLf & _
              "SET @cmd = 'DECLARE TableCursor CURSOR FOR SELECT table_catalog + ''.'' + table_schema + ''.'' + table_name as tableName  " & vbCrLf & _
              "FROM " & QuoteLiteral(QuoteName(DBname)) & ".INFORMATION_SCHEMA.TABLES WHERE table_type = ''BASE TABLE'''  " & vbCrLf & _
              "EXEC (@cmd) " & vbCrLf & _
              "OPEN TableCursor " & vbCrLf & _
              "FETCH NEXT FROM TableCursor INTO @Table  " & vbCrLf & _
              "WHILE @@FETCH_STATUS = 0  " & vbCrLf & _
              "BEGIN" & vbCrLf & _
              "SET @cmd = 'ALTER INDEX ALL ON ' + @Table + ' REBUILD' " & vbCrLf & _
              "EXEC (@cmd) " & vbCrLf & _
              "FETCH NEXT FROM TableCursor INTO @Table  " & vbCrLf & _
              "End " & vbCrLf & _
              "CLOSE TableCursor " & vbCrLf & _
              "DEALLOCATE TableCursor " & vbCrLf & _
              "End "

        ' Returns True only when the batch ran without throwing; any error propagates from
        ' SQLNonQueryNoTimeout.
        SQLNonQueryNoTimeout(Sql)
        Return True
    End Function

    ''' <summary>
    ''' Returns the recovery model text the server reports, such as FULL or SIMPLE; for a name the
    ''' server does not know, the NULL result becomes an empty string through DBNull.ToString.
    ''' </summary>
    Public Function GetDatabaseRecoveryModel(ByVal DBName As String) As String
        Dim sSql As String
        If _Provider = clDatabase.DataProviderType.SQLSERVER Then
            sSql = "SELECT DATABASEPROPERTYEX(@DBName, 'RECOVERY')"
        Else
            Throw New NotImplementedException("GetDatabaseRecoveryModel not implemented for " & _Provider)
        End If

        Return SQLScalar(sSql, New SqlClient.SqlParameter() {New SqlClient.SqlParameter("@DBName", CObj(If(DBName, String.Empty)))}).ToString
    End Function


    Public Sub ChangeDatabaseRecoveryModel(ByVal DBName As String, ByVal Type As RecoveryModelTypes)
        Dim sType As String

        ' Maps the enum to the keyword ALTER DATABASE expects; a value outside the three listed
        ' leaves the keyword empty.
        Select Case Type
            Case RecoveryModelTypes.Full
                sType = "FULL"
            Case RecoveryModelTypes.BulkLogged
                sType = "Bulk_logged"
            Case RecoveryModelTypes.Simple
                sType = "SIMPLE"
            Case Else
                sType = ""
        End Select

        SyncLock _ThreadLock
            Dim sSql As String = "ALTER DATABASE " & QuoteName(DBName) & " SET RECOVERY " & sType

            ' Runs with the default command timeout and, like any SQLNonQuery call, inside the
            ' current transaction if one is open.
            SQLNonQuery(sSql)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reads the current model first, so the ALTER runs only when the database is not already
    ''' SIMPLE.
    ''' </summary>
    Public Sub ChangeTFSitesRecoveryModelSimple()
        Dim sRecover As String = GetDatabaseRecoveryModel("TFSites")
        If Not sRecover = "SIMPLE" Then
            ChangeDatabaseRecoveryModel("TFSites", RecoveryModelTypes.Simple)
        End If
    End Sub

    ''' <summary>
    ''' Each RunPerformanceIndex method checks sys.indexes for its index name on its table and
    ''' creates the index only when it is missing, so running one twice creates the index once; all
    ''' of them act on the connection's current database.
    ''' </summary>
    Public Sub RunPerformanceIndexeTransactionTypeClearedPrimary()
        Dim sSql As String = String.Empty

        ' Creates a composite index on three Transactions columns in the listed order.
        sSql = "If Not Exists( Select * from sys.Indexes where Name = N'IX_TransactionType_IsCleared_PrimaryEntityID' and Object_ID = Object_ID(N'Transactions')) " & vbCrLf & _
               "                Begin" & vbCrLf & _
               "                    CREATE INDEX IX_TransactionType_IsCleared_PrimaryEntityID ON Transactions (TransactionType, IsCleared, PrimaryEntityID)" & vbCrLf & _
               "                End"
        SQLNonQueryNoTimeout(sSql)
    End Sub

    ''' <summary>
    ''' Same existence check and creation pattern, here for a nonclustered index on four
    ''' Transactions columns.
    ''' </summary>
    Public Sub RunPerformanceIndexeTransacionOrigTypeAddVoid()
        Dim sSql As String = String.Empty

        sSql = "If Not Exists( Select * from sys.Indexes where Name = N'IX_OrigTransactionID_TransactionType_AddType_IsVoided' and Object_ID = Object_ID(N'Transactions')) " & vbCrLf & _
               "                Begin" & vbCrLf & _
               "                    CREATE NONCLUSTERED INDEX IX_OrigTransactionID_TransactionType_AddType_IsVoided ON Transactions (OrigTransactionID ASC, TransactionType ASC, AddType ASC, IsVoided ASC)" & vbCrLf & _
               "                End"
        SQLNonQueryNoTimeout(sSql)
    End Sub

    ''' <summary>
    ''' Same pattern for an index on three Transactions columns.
    ''' </summary>
    Public Sub RunPerformanceIndexeTransacionCashDrawerMoneyCountType()
        Dim sSql As String = String.Empty

        sSql = "If Not Exists( Select * from sys.Indexes where Name = N'IX_CashDrawerID_MoneyCountID_TransactionType' and Object_ID = Object_ID(N'Transactions')) " & vbCrLf & _
               "                Begin" & vbCrLf & _
               "                    CREATE INDEX IX_CashDrawerID_MoneyCountID_TransactionType ON Transactions (CashDrawerID, MoneyCountID, TransactionType)" & vbCrLf & _
               "                End"
        SQLNonQueryNoTimeout(sSql)

    End Sub

    Public Sub RunPerformanceIndexeAccountNumberSubBankID()
        Dim sSql As String = String.Empty

        ' Beyond the three key columns, the INCLUDE list stores six more Accounts columns in the
        ' index leaf rows, and the index is placed on the PRIMARY filegroup.
        sSql = "If Not Exists( Select * from sys.Indexes where Name = N'IX_Accounts_Number' and Object_ID = Object_ID(N'Accounts')) " & vbCrLf & _
               "                Begin" & vbCrLf & _
               "                    CREATE NONCLUSTERED INDEX IX_Accounts_Number ON Accounts (AccountNumber ASC, SubAccountKey ASC, BankAccountID ASC)" & vbCrLf & _
               "                    INCLUDE (AccountID, EntityID, Type, Balance, IsDebitBalance, AccountVersion) " & vbCrLf & _
               "                    WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, ONLINE = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) " & vbCrLf & _
               "                    ON [PRIMARY]" & vbCrLf & _
               "                End"
        SQLNonQueryNoTimeout(sSql)
    End Sub

    ''' <summary>
    ''' Same pattern for a nonclustered index on two TransactionDetails columns.
    ''' </summary>
    Public Sub RunPerformanceIndexTransactionDetailsTransactionDetailIDPostingID()
        Dim sSql As String = String.Empty

        sSql = "If Not Exists( Select * from sys.Indexes where Name = N'IX_TransactionDetails_PostingID' and Object_ID = Object_ID(N'TransactionDetails')) " & vbCrLf & _
               "                Begin" & vbCrLf & _
               "                    CREATE NONCLUSTERED INDEX IX_TransactionDetails_PostingID ON TransactionDetails (TransactionDetailID ASC, PostingID ASC)" & vbCrLf & _
               "                End"
        SQLNonQueryNoTimeout(sSql)

    End Sub

End Class
