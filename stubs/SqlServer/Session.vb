' Stand-in for SQL Server (stubs/SqlServer): one client's session. It holds the SQLite connection
' of the current database (other databases attached by name), the batch variables and the
' transaction, and runs T-SQL batches statement by statement (IF/ELSE, BEGIN/END, WHILE,
' DECLARE/SET, cursors, EXEC of the system procedures the programs call, DDL and DML).
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Public Class Session
    Implements ITranslationContext, IDisposable

    Private ReadOnly _Host As DatabaseHost
    Private _Cn As SqliteConnection
    Private _Database As String = "master"
    Private ReadOnly _Attached As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _TextVars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _SavePoints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private _TranCount As Integer
    ' Whether the open transaction has run queries alone so far (see Run).
    Private _TranOnlyRead As Boolean
    Private _TranId As Long
    Private _TextColumns As Dictionary(Of String, Boolean)
    ' Cursors: the query each was declared for, and the rows an open one has left to fetch.
    Private ReadOnly _Cursors As New Dictionary(Of String, List(Of Token))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _CursorRows As New Dictionary(Of String, Queue(Of Object()))(StringComparer.OrdinalIgnoreCase)
    Private _FetchStatus As Long = -1
    Public User As String = ""

    Private Class ReturnSignal
        Inherits Exception
    End Class

    Private Class Stmt
        Public Kind As String
        Public Tokens As List(Of Token)
        Public Body As Stmt
        Public ElseBody As Stmt
        Public Children As New List(Of Stmt)
    End Class

    Public Sub New(host As DatabaseHost)
        _Host = host
    End Sub

    Public ReadOnly Property DatabaseName As String Implements ITranslationContext.DatabaseName
        Get
            Return _Database
        End Get
    End Property

    Public ReadOnly Property TransactionDescriptor As Byte()
        Get
            Return BitConverter.GetBytes(_TranId)
        End Get
    End Property

#Region "Connection"

    Public Sub UseDatabase(name As String)
        If Not _Host.Exists(name) Then Throw New SqlErrorException(4060, "Cannot open database """ & name & """ requested by the login. The login failed.", 11)
        If _TranCount > 0 Then Throw New SqlErrorException(226, "USE statement not allowed within multi-statement transaction.")
        OpenFile(name, _Host.FileOf(name))
        If _LoginDatabase Is Nothing Then _LoginDatabase = name
    End Sub

    Public Sub OpenFile(name As String, file As String)
        Close()
        _Cn = DatabaseHost.OpenSqlite(file)
        _Database = name
        _Attached.Clear()
        _TextColumns = Nothing
        For Each other As String In _Host.DatabaseNames()
            If _Attached.Count >= 8 Then Exit For
            If other.Equals(name, StringComparison.OrdinalIgnoreCase) OrElse other.Equals("master", StringComparison.OrdinalIgnoreCase) OrElse other.Equals("tempdb", StringComparison.OrdinalIgnoreCase) Then Continue For
            Attach(other)
        Next
        CreateCatalogViews()
        _ShadowedAt = -1
        ShadowViews()
    End Sub

    Private _ShadowedAt As Long = -1
    Private ReadOnly _Shadowed As New List(Of String)
    ''' <summary>
    ''' A view over another database is kept in its database as a view whose one row is its SQLite
    ''' body (Create). Each connection makes that body its TEMP VIEW of the name, which stands
    ''' before it, when it opens the database and when the database's schema has changed since.
    ''' </summary>
    Private Sub ShadowViews()
        Dim version As Long = CLng(Scalar("PRAGMA main.schema_version", Nothing))
        If version = _ShadowedAt Then Return
        _ShadowedAt = version
        For Each name As String In _Shadowed
            Raw("DROP VIEW IF EXISTS temp." & TSqlTranslator.QuoteName(name))
        Next
        _Shadowed.Clear()
        Using c As SqliteCommand = _Cn.CreateCommand()
            c.CommandText = "SELECT name FROM main.sqlite_master WHERE type = 'view' AND sql LIKE '% AS tsql_view'"
            Using r As SqliteDataReader = c.ExecuteReader()
                While r.Read()
                    _Shadowed.Add(r.GetString(0))
                End While
            End Using
        End Using
        For Each name As String In _Shadowed
            Dim body As String = CStr(Scalar("SELECT tsql_view FROM main." & TSqlTranslator.QuoteName(name), Nothing))
            For Each other As String In _Host.DatabaseNames().Where(Function(d) body.IndexOf(TSqlTranslator.QuoteName(d) & ".", StringComparison.OrdinalIgnoreCase) >= 0)
                SchemaFor(other)
            Next
            Raw("CREATE TEMP VIEW " & TSqlTranslator.QuoteName(name) & " AS " & body)
        Next
    End Sub

    Private _LoginDatabase As String

    ''' <summary>Back to the state after login: the login database, and no transaction unless it is kept.</summary>
    Public Sub Reset(endTransaction As Boolean)
        If endTransaction AndAlso _TranCount > 0 Then RollbackTransaction()
        If _TranCount = 0 AndAlso _LoginDatabase IsNot Nothing AndAlso Not _LoginDatabase.Equals(_Database, StringComparison.OrdinalIgnoreCase) Then UseDatabase(_LoginDatabase)
        If _TranCount = 0 AndAlso _Cn IsNot Nothing Then ShadowViews()
    End Sub

    Private Sub Attach(name As String)
        Raw("ATTACH DATABASE '" & _Host.FileOf(name).Replace("'", "''") & "' AS " & TSqlTranslator.QuoteName(name))
        _Attached(name) = name
    End Sub

    Public Sub Close()
        If _Cn IsNot Nothing Then
            _Cn.Close()
            _Cn.Dispose()
            _Cn = Nothing
        End If
        _TranCount = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub

    Private Sub Raw(sql As String)
        If Trace Then Console.Error.WriteLine("[" & _Database & "] " & sql)
        _TranOnlyRead = False
        Using c As SqliteCommand = _Cn.CreateCommand()
            c.CommandText = sql
            Try
                c.ExecuteNonQuery()
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
        End Using
    End Sub

    ''' <summary>The sys.* and INFORMATION_SCHEMA views the programs read, over SQLite's own catalog.</summary>
    Private Sub CreateCatalogViews()
        Const UserTables As String = "m.type = 'table' AND m.name NOT LIKE 'sqlite%'"
        Raw("CREATE TEMP VIEW sys_tables AS SELECT m.name COLLATE NOCASE AS name, m.rowid AS object_id, 1 AS schema_id, 'U' AS type, 'USER_TABLE' AS type_desc FROM main.sqlite_master m WHERE " & UserTables)
        Raw("CREATE TEMP VIEW sys_views AS SELECT m.name COLLATE NOCASE AS name, m.rowid AS object_id, 1 AS schema_id, 'V' AS type FROM main.sqlite_master m WHERE m.type = 'view'")
        Raw("CREATE TEMP VIEW sys_objects AS SELECT m.name COLLATE NOCASE AS name, m.rowid AS object_id, 1 AS schema_id, CASE m.type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' WHEN 'trigger' THEN 'TR' ELSE 'IX' END AS type, " &
            "(SELECT p.rowid FROM main.sqlite_master p WHERE p.name = m.tbl_name AND p.type = 'table') AS parent_object_id FROM main.sqlite_master m WHERE m.name NOT LIKE 'sqlite%'")
        Raw("CREATE TEMP VIEW sysobjects AS SELECT name, object_id AS id, type AS xtype, type FROM sys_objects")
        ' is_identity is 1 for each column declared INTEGER with pk = 1, since SQLite fills such a
        ' column from the rowid; SQL Server marks only columns declared IDENTITY.
        Raw("CREATE TEMP VIEW sys_columns AS SELECT m.rowid AS object_id, p.name COLLATE NOCASE AS name, p.cid + 1 AS column_id, CASE WHEN p.""notnull"" THEN 0 ELSE 1 END AS is_nullable, " &
            "CASE WHEN p.pk = 1 AND upper(p.type) = 'INTEGER' THEN 1 ELSE 0 END AS is_identity, tsql_maxlength(p.type) AS max_length FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE " & UserTables)
        Raw("CREATE TEMP VIEW syscolumns AS SELECT object_id AS id, name, column_id AS colid FROM sys_columns")
        ' Every index is reported as nonclustered (type 2) and never as a primary key, and
        ' SQLite's automatic sqlite_autoindex entries appear among them; SQL Server reports
        ' clustered and primary key indexes as such.
        Raw("CREATE TEMP VIEW sys_indexes AS SELECT (SELECT t.rowid FROM main.sqlite_master t WHERE t.name = m.tbl_name AND t.type = 'table') AS object_id, m.name COLLATE NOCASE AS name, m.rowid AS index_id, 2 AS type, 0 AS is_primary_key FROM main.sqlite_master m WHERE m.type = 'index'")
        Raw("CREATE TEMP VIEW sysindexes AS SELECT object_id AS id, name, index_id AS indid FROM sys_indexes")
        ' These four views always return no rows, so foreign keys, default constraints and other
        ' constraints never show, while SQL Server lists the database's own.
        Raw("CREATE TEMP VIEW sys_foreign_keys AS SELECT NULL AS name, NULL AS object_id, NULL AS parent_object_id, NULL AS referenced_object_id WHERE 0")
        Raw("CREATE TEMP VIEW sys_default_constraints AS SELECT NULL AS name, NULL AS object_id, NULL AS parent_object_id, NULL AS parent_column_id, NULL AS definition WHERE 0")
        ' TABLE_SCHEMA is always dbo here; SQL Server gives each table's own schema.
        Raw("CREATE TEMP VIEW INFORMATION_SCHEMA_TABLES AS SELECT '" & _Database & "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, CASE m.type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM main.sqlite_master m WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite%'")
        Raw("CREATE TEMP VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT '" & _Database & "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, " &
            "p.dflt_value AS COLUMN_DEFAULT, CASE WHEN p.""notnull"" THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, tsql_typename(p.type) AS DATA_TYPE, tsql_charlength(p.type) AS CHARACTER_MAXIMUM_LENGTH, " &
            "tsql_precision(p.type) AS NUMERIC_PRECISION, tsql_scale(p.type) AS NUMERIC_SCALE FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE " & UserTables)
        Raw("CREATE TEMP VIEW INFORMATION_SCHEMA_TABLE_CONSTRAINTS AS SELECT NULL AS CONSTRAINT_NAME, NULL AS TABLE_NAME, NULL AS CONSTRAINT_TYPE WHERE 0")
        Raw("CREATE TEMP VIEW INFORMATION_SCHEMA_CHECK_CONSTRAINTS AS SELECT NULL AS CONSTRAINT_NAME, NULL AS CHECK_CLAUSE WHERE 0")
        Raw("CREATE TEMP TABLE sys_databases (name TEXT COLLATE NOCASE, database_id INTEGER, recovery_model_desc TEXT, state_desc TEXT)")
    End Sub

    Private Sub RefreshDatabases()
        Raw("DELETE FROM sys_databases")
        Dim id As Integer = 1
        For Each n As String In _Host.DatabaseNames()
            ' Every database is listed as SIMPLE recovery and ONLINE and numbered by its place in
            ' the host's list, while SQL Server reports each database's own recovery model, state
            ' and database_id.
            Raw("INSERT INTO sys_databases VALUES ('" & n.Replace("'", "''") & "', " & id & ", 'SIMPLE', 'ONLINE')")
            id += 1
        Next
    End Sub

#End Region

#Region "Translation context"

    Public Function IsDatabase(name As String) As Boolean Implements ITranslationContext.IsDatabase
        Return name.Equals(_Database, StringComparison.OrdinalIgnoreCase) OrElse _Attached.ContainsKey(name) OrElse (name.Length > 0 AndAlso _Host.Exists(name))
    End Function

    Public Function SchemaFor(database As String) As String Implements ITranslationContext.SchemaFor
        If database.Equals(_Database, StringComparison.OrdinalIgnoreCase) Then Return Nothing
        If Not _Attached.ContainsKey(database) Then
            If Not _Host.Exists(database) OrElse database.Equals("master", StringComparison.OrdinalIgnoreCase) Then Return Nothing
            ' SQLite refuses ATTACH inside a transaction, so a database not yet attached cannot be
            ' reached while one is open; SQL Server allows references to other databases inside a
            ' transaction.
            If _TranCount > 0 Then Throw New SqlErrorException(911, "Database '" & database & "' cannot be reached inside this transaction.")
            Attach(database)
        End If
        Return _Attached(database)
    End Function

    Public Function IsTextColumn(name As String) As Boolean Implements ITranslationContext.IsTextColumn
        If _TextColumns Is Nothing Then
            Dim cols As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
            Using c As SqliteCommand = _Cn.CreateCommand()
                c.CommandText = "SELECT p.name, p.type FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view')"
                Using r As SqliteDataReader = c.ExecuteReader()
                    While r.Read()
                        Dim n As String = r.GetString(0)
                        Dim type As String = If(r.IsDBNull(1), "", r.GetString(1)).ToUpperInvariant()
                        Dim isText As Boolean = type.Contains("CHAR") OrElse type.Contains("TEXT") OrElse type.Contains("UNIQUEIDENTIFIER")
                        cols(n) = If(cols.ContainsKey(n), cols(n) AndAlso isText, isText)
                    End While
                End Using
            End Using
            _TextColumns = cols
        End If
        Dim v As Boolean
        Return _TextColumns.TryGetValue(name, v) AndAlso v
    End Function

    Public Function IsTextVariable(name As String) As Boolean Implements ITranslationContext.IsTextVariable
        Dim v As Object = Nothing
        Return _TextVars.Contains(name) OrElse (_Vars.TryGetValue(name, v) AndAlso TypeOf v Is String)
    End Function

#End Region

#Region "Transactions"

    Public Sub BeginTransaction()
        If _TranCount = 0 Then
            Raw("BEGIN")
            _TranOnlyRead = True
            _TranId += 1
            _SavePoints.Clear()
        End If
        _TranCount += 1
    End Sub

    Public Sub CommitTransaction()
        If _TranCount = 0 Then Throw New SqlErrorException(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        ' A COMMIT that fails leaves the transaction open, as it still is in SQLite.
        If _TranCount = 1 Then Raw("COMMIT")
        _TranCount -= 1
    End Sub

    ''' <summary>
    ''' SQL Server rolls back the transaction of a deadlock victim (error 1205), ending its locks.
    ''' True when a transaction was open.
    ''' </summary>
    Public Function RollbackVictim() As Boolean
        If _TranCount = 0 Then Return False
        RollbackTransaction()
        Return True
    End Function

    Public Sub RollbackTransaction()
        If _TranCount = 0 Then Throw New SqlErrorException(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        _TranCount = 0
        Raw("ROLLBACK")
    End Sub

    Public Sub SavePoint(name As String)
        If _TranCount = 0 Then Throw New SqlErrorException(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.")
        Raw("SAVEPOINT " & TSqlTranslator.QuoteName(name))
        _SavePoints.Add(name)
    End Sub

    Public Sub RollbackTo(name As String)
        If Not _SavePoints.Contains(name) Then Throw New SqlErrorException(6401, "Cannot roll back " & name & ". No transaction or savepoint of that name was found.")
        Raw("ROLLBACK TO " & TSqlTranslator.QuoteName(name))
    End Sub

#End Region

#Region "Batches"

    ''' <summary>Runs a batch; results of each statement are added to results. Errors end the batch.</summary>
    Public Sub Execute(sql As String, parameters As Dictionary(Of String, Object), results As List(Of StatementResult))
        _Vars.Clear()
        _TextVars.Clear()
        If parameters IsNot Nothing Then
            For Each kv As KeyValuePair(Of String, Object) In parameters
                _Vars(kv.Key.ToLowerInvariant()) = kv.Value
            Next
        End If
        Dim tokens As List(Of Token) = TSqlLexer.Tokenize(sql)
        Dim pos As Integer = 0
        Try
            While pos < tokens.Count
                Dim s As Stmt = Parse(tokens, pos)
                If s Is Nothing Then Exit While
                Run(s, results)
            End While
        Catch ex As ReturnSignal
        End Try
    End Sub

    Private Function Parse(t As List(Of Token), ByRef pos As Integer) As Stmt
        While pos < t.Count AndAlso (t(pos).IsSym(";") OrElse t(pos).IsWord("GO"))
            pos += 1
        End While
        If pos >= t.Count Then Return Nothing
        Dim first As Token = t(pos)
        If first.IsWord("IF", "WHILE") Then
            Dim s As New Stmt With {.Kind = first.Text.ToUpperInvariant()}
            Dim start As Integer = pos + 1
            Dim k As Integer = ScanToStatement(t, start, start + 1)
            s.Tokens = t.GetRange(start, k - start)
            pos = k
            s.Body = Parse(t, pos)
            While pos < t.Count AndAlso t(pos).IsSym(";") : pos += 1 : End While
            If s.Kind = "IF" AndAlso pos < t.Count AndAlso t(pos).IsWord("ELSE") Then
                pos += 1
                s.ElseBody = Parse(t, pos)
            End If
            Return s
        End If
        If first.IsWord("BEGIN") AndAlso Not (pos + 1 < t.Count AndAlso t(pos + 1).IsWord("TRAN", "TRANSACTION", "DISTRIBUTED")) Then
            Dim s As New Stmt With {.Kind = "BLOCK"}
            Dim isCatch As Boolean = pos + 1 < t.Count AndAlso t(pos + 1).IsWord("CATCH")
            pos += 1
            If pos < t.Count AndAlso t(pos).IsWord("TRY", "CATCH") Then pos += 1
            While pos < t.Count
                While pos < t.Count AndAlso t(pos).IsSym(";") : pos += 1 : End While
                If pos >= t.Count Then Exit While
                If t(pos).IsWord("END") Then
                    pos += 1
                    If pos < t.Count AndAlso t(pos).IsWord("TRY", "CATCH") Then pos += 1
                    Exit While
                End If
                Dim child As Stmt = Parse(t, pos)
                If child Is Nothing Then Exit While
                s.Children.Add(child)
            End While
            ' A CATCH block's statements are parsed and then dropped, so it never runs, and an
            ' error inside BEGIN TRY ends the batch; in SQL Server such an error moves control
            ' into the CATCH block.
            If isCatch Then s.Children.Clear()
            Return s
        End If
        Dim e As Integer = ScanToStatement(t, pos, pos + 1)
        Dim simple As New Stmt With {.Kind = "SIMPLE", .Tokens = t.GetRange(pos, e - pos)}
        pos = e
        Return simple
    End Function

    Private Shared Function ScanToStatement(t As List(Of Token), start As Integer, from As Integer) As Integer
        Dim depth As Integer = 0
        Dim k As Integer = start
        While k < t.Count
            If k >= from AndAlso depth = 0 AndAlso TSqlLexer.StartsStatement(t, start, k) Then Exit While
            If t(k).IsSym("(") Then depth += 1
            If t(k).IsSym(")") Then depth -= 1
            k += 1
        End While
        Return k
    End Function

    Private Sub Run(s As Stmt, results As List(Of StatementResult))
        Select Case s.Kind
            Case "IF"
                If Condition(s.Tokens) Then
                    If s.Body IsNot Nothing Then Run(s.Body, results)
                ElseIf s.ElseBody IsNot Nothing Then
                    Run(s.ElseBody, results)
                End If
            Case "WHILE"
                Dim guard As Integer = 0
                ' WHILE stops without notice after 1,000,000 passes of its body; SQL Server sets
                ' no such limit.
                While Condition(s.Tokens) AndAlso guard < 1000000
                    If s.Body IsNot Nothing Then Run(s.Body, results)
                    guard += 1
                End While
            Case "BLOCK"
                For Each c As Stmt In s.Children
                    Run(c, results)
                Next
            Case Else
                If s.Tokens.Count > 0 Then RunSimple(s.Tokens, results)
        End Select
    End Sub

    Private Function Condition(t As List(Of Token)) As Boolean
        Dim tr As New TSqlTranslator(Me)
        Dim v As Object = Scalar("SELECT CASE WHEN " & tr.Translate(t) & " THEN 1 ELSE 0 END", tr)
        Return Convert.ToInt64(v) = 1
    End Function

    Private Function Evaluate(t As List(Of Token)) As Object
        Dim tr As New TSqlTranslator(Me)
        Return Scalar("SELECT " & tr.Translate(t), tr)
    End Function

    Public Function Variable(name As String) As Object
        Dim v As Object = Nothing
        If _Vars.TryGetValue(name.ToLowerInvariant(), v) Then Return v
        Return DBNull.Value
    End Function

    Private Sub SetVariable(name As String, value As Object)
        _Vars(name.ToLowerInvariant()) = value
    End Sub

#End Region

#Region "Statements"

    Private Sub RunSimple(t As List(Of Token), results As List(Of StatementResult))
        Dim w As String = t(0).Text.ToUpperInvariant()
        Select Case w
            Case "SELECT"
                If t.Count > 2 AndAlso t(1).Kind = TokenKind.Var AndAlso t(2).IsSym("=") Then
                    SelectIntoVariables(t)
                Else
                    results.Add(Query(t))
                End If
            Case "WITH" : results.Add(Query(t))
            Case "INSERT"
                results.Add(NonQuery(WithBitValues(WithInsertColumns(t)), &HC3))
            Case "DELETE", "MERGE"
                results.Add(NonQuery(t, &HC4))
            Case "UPDATE"
                If t.Count > 1 AndAlso t(1).IsWord("STATISTICS") Then Return
                results.Add(NonQuery(t, &HC5))
            Case "DECLARE"
                If t.Count > 2 AndAlso t(2).IsWord("CURSOR") Then _Cursors(t(1).Text) = t.Skip(t.FindIndex(Function(x) x.IsWord("FOR")) + 1).ToList() Else DeclareVariables(t)
            Case "OPEN" : _CursorRows(t(1).Text) = New Queue(Of Object())(Query(_Cursors(t(1).Text)).Rows)
            Case "FETCH"
                Dim into As Integer = t.FindIndex(Function(x) x.IsWord("INTO"))
                ' Any direction word before the cursor name is ignored, so each FETCH takes the
                ' next row of the snapshot read at OPEN, whereas SQL Server moves a scrollable
                ' cursor back or to the given row for PRIOR, FIRST, LAST, ABSOLUTE or RELATIVE.
                Dim rows As Queue(Of Object()) = _CursorRows(t(into - 1).Text)
                _FetchStatus = If(rows.Count > 0, 0, -1)
                If rows.Count > 0 Then
                    Dim row As Object() = rows.Dequeue()
                    For k As Integer = 0 To row.Length - 1
                        SetVariable(t(into + 1 + 2 * k).Text, row(k))
                    Next
                End If
            Case "CLOSE" : _CursorRows.Remove(t(1).Text)
            Case "DEALLOCATE" : _Cursors.Remove(t(1).Text)
            Case "SET"
                If t.Count > 2 AndAlso t(1).Kind = TokenKind.Var Then
                    Dim value As Object = Evaluate(t.Skip(3).ToList())
                    If t(2).IsSym("+=") Then value = Scalar("SELECT @a + @b", Nothing, New Object() {_Vars(t(1).Text.ToLowerInvariant()), value})
                    SetVariable(t(1).Text, value)
                End If
            Case "BEGIN" : BeginTransaction()
            Case "COMMIT" : CommitTransaction()
            Case "ROLLBACK"
                Dim name As Token = t.Skip(1).FirstOrDefault(Function(x) Not x.IsWord("TRAN", "TRANSACTION", "WORK"))
                If name IsNot Nothing Then RollbackTo(If(name.Kind = TokenKind.Var, CStr(_Vars(name.Text.ToLowerInvariant())), name.Text)) Else RollbackTransaction()
            Case "SAVE"
                Dim name As Token = t.Skip(1).First(Function(x) Not x.IsWord("TRAN", "TRANSACTION"))
                SavePoint(If(name.Kind = TokenKind.Var, CStr(_Vars(name.Text.ToLowerInvariant())), name.Text))
            Case "USE" : UseDatabase(t(1).Text)
            Case "EXEC", "EXECUTE" : Exec(t, results)
            Case "CREATE" : Create(t)
            Case "ALTER" : Alter(t)
            Case "DROP" : Drop(t)
            Case "TRUNCATE"
                Dim tr As New TSqlTranslator(Me)
                Run("DELETE FROM " & tr.Emit(t.Skip(2).ToList()), tr, False)
            Case "RETURN" : Throw New ReturnSignal()
            Case "RAISERROR"
                Dim args As List(Of List(Of Token)) = TSqlTranslator.SplitTop(t, 2, TSqlTranslator.FindClose(t, 1) - 1)
                Dim severity As Integer = If(args.Count > 1, CInt(Convert.ToInt64(Evaluate(args(1)))), 16)
                ' RAISERROR always throws error 50000, with its first argument evaluated as the
                ' message text and severity capped at 18; SQL Server treats severity 10 and below
                ' as an informational message that does not end the batch, and substitutes the
                ' further arguments into the message, which this code does not.
                Throw New SqlErrorException(50000, Convert.ToString(Evaluate(args(0))), CByte(Math.Min(severity, 18)))
            Case "BACKUP"
                If t(1).IsWord("DATABASE") Then Backup(t)
            Case "RESTORE"
                If t(1).IsWord("DATABASE") Then Restore(t) Else Throw New SqlErrorException(3013, "RESTORE " & t(1).Text & " is not supported by this server.")
            ' PRINT sends no message here, and DBCC, CHECKPOINT, GRANT, DENY and REVOKE do
            ' nothing; SQL Server returns PRINT's text as an informational message and carries out
            ' the others.
            Case "PRINT", "DBCC", "CHECKPOINT", "GRANT", "DENY", "REVOKE", "GO"
            Case Else
                If w.StartsWith("SP_") AndAlso t(0).Kind = TokenKind.Word Then
                    ' a procedure named first in a batch runs without EXEC
                    Dim withExec As New List(Of Token) From {New Token(TokenKind.Word, "EXEC")}
                    withExec.AddRange(t)
                    Exec(withExec, results)
                    Return
                End If
                Dim tr As New TSqlTranslator(Me)
                results.Add(Run(tr.Translate(t), tr, True))
        End Select
    End Sub

    Private Sub DeclareVariables(t As List(Of Token))
        For Each part As List(Of Token) In TSqlTranslator.SplitTop(t, 1, t.Count - 1)
            If part.Count < 2 OrElse part(0).Kind <> TokenKind.Var Then Continue For
            Dim name As String = part(0).Text
            Dim typeTok As Token = part(If(part(1).IsWord("AS"), 2, 1))
            If typeTok.IsWord("TABLE", "CURSOR") Then Continue For
            If typeTok.Text.ToUpperInvariant().Contains("CHAR") OrElse typeTok.IsWord("TEXT", "NTEXT", "SYSNAME") Then _TextVars.Add(name)
            Dim eq As Integer = part.FindIndex(Function(x) x.IsSym("="))
            SetVariable(name, If(eq > 0, Evaluate(part.Skip(eq + 1).ToList()), DBNull.Value))
        Next
    End Sub

    Private Sub SelectIntoVariables(t As List(Of Token))
        Dim fromAt As Integer = t.Count
        Dim depth As Integer = 0
        For k As Integer = 1 To t.Count - 1
            If t(k).IsSym("(") Then depth += 1
            If t(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso t(k).IsWord("FROM", "WHERE", "ORDER", "GROUP") Then fromAt = k : Exit For
        Next
        Dim names As New List(Of String)
        Dim q As New List(Of Token) From {t(0)}
        For Each item As List(Of Token) In TSqlTranslator.SplitTop(t, 1, fromAt - 1)
            If q.Count > 1 Then q.Add(New Token(TokenKind.Sym, ","))
            names.Add(item(0).Text)
            q.AddRange(item.Skip(2))
        Next
        q.AddRange(t.Skip(fromAt))
        Dim r As StatementResult = Query(q)
        If r.Rows.Count > 0 Then
            Dim last As Object() = r.Rows(r.Rows.Count - 1)
            For i As Integer = 0 To names.Count - 1
                SetVariable(names(i), last(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' An INSERT without a column list fills every column but the IDENTITY one under SQL Server;
    ''' SQLite wants a value for it too, so the other columns are named.
    ''' </summary>
    Private Function WithInsertColumns(t As List(Of Token)) As List(Of Token)
        Dim i As Integer = If(t.Count > 1 AndAlso t(1).IsWord("INTO"), 2, 1)
        Dim e As Integer = i + 1
        While e + 1 < t.Count AndAlso t(e).IsSym(".")
            e += 2
        End While
        If e >= t.Count OrElse Not t(e).IsWord("VALUES", "SELECT") Then Return t
        Dim table As Token = t(e - 1)
        Dim cols As New List(Of String)
        Dim identity As Boolean = False
        Using c As SqliteCommand = _Cn.CreateCommand()
            c.CommandText = "SELECT name, pk, type FROM pragma_table_info(@t)"
            c.Parameters.Add(New SqliteParameter("@t", table.Text))
            Using r As SqliteDataReader = c.ExecuteReader()
                While r.Read()
                    If Convert.ToInt64(r.GetValue(1)) = 1 AndAlso Convert.ToString(r.GetValue(2)).Equals("INTEGER", StringComparison.OrdinalIgnoreCase) Then
                        identity = True
                    Else
                        cols.Add(r.GetString(0))
                    End If
                End While
            End Using
        End Using
        If Not identity Then Return t
        Dim result As New List(Of Token)(t.Take(e))
        result.Add(New Token(TokenKind.Sym, "("))
        For k As Integer = 0 To cols.Count - 1
            If k > 0 Then result.Add(New Token(TokenKind.Sym, ","))
            result.Add(New Token(TokenKind.Quoted, cols(k)))
        Next
        result.Add(New Token(TokenKind.Sym, ")"))
        result.AddRange(t.Skip(e))
        Return result
    End Function

    ''' <summary>
    ''' The strings 'True' and 'False' inserted into a bit column are 1 and 0, as SQL Server converts
    ''' them (the kiosk service writes a pending cash load's Processed so); SQLite would keep the text.
    ''' </summary>
    Private Function WithBitValues(t As List(Of Token)) As List(Of Token)
        Dim open As Integer = t.FindIndex(Function(x) x.IsSym("("))
        Dim values As Integer = t.FindIndex(Function(x) x.IsWord("VALUES"))
        If open < 0 OrElse values < open OrElse values + 1 >= t.Count Then Return t
        Dim cols As List(Of List(Of Token)) = TSqlTranslator.SplitTop(t, open + 1, TSqlTranslator.FindClose(t, open) - 1)
        Dim vals As List(Of List(Of Token)) = TSqlTranslator.SplitTop(t, values + 2, TSqlTranslator.FindClose(t, values + 1) - 1)
        ' Only a value 'True' or 'False' asks for the table's bit columns.
        Dim named As New List(Of Integer)
        For i As Integer = 0 To Math.Min(cols.Count, vals.Count) - 1
            Dim v As List(Of Token) = vals(i)
            If v.Count = 1 AndAlso v(0).Kind = TokenKind.Str AndAlso (v(0).Text.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse v(0).Text.Equals("False", StringComparison.OrdinalIgnoreCase)) Then named.Add(i)
        Next
        If named.Count = 0 Then Return t
        Dim bits As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using c As SqliteCommand = _Cn.CreateCommand()
            c.CommandText = "SELECT name FROM pragma_table_info(@t) WHERE upper(type) = 'BIT'"
            c.Parameters.Add(New SqliteParameter("@t", t(open - 1).Text))
            Using r As SqliteDataReader = c.ExecuteReader()
                While r.Read()
                    bits.Add(r.GetString(0))
                End While
            End Using
        End Using
        For Each i As Integer In named
            If Not bits.Contains(cols(i)(0).Text) Then Continue For
            Dim v As Token = vals(i)(0)
            v.Text = If(v.Text.Equals("True", StringComparison.OrdinalIgnoreCase), "1", "0")
            v.Kind = TokenKind.Num
        Next
        Return t
    End Function

    Private Function Query(t As List(Of Token)) As StatementResult
        Dim tr As New TSqlTranslator(Me)
        Return Run(tr.Translate(t), tr, True)
    End Function

    Private Function NonQuery(t As List(Of Token), curCmd As Integer) As StatementResult
        Dim tr As New TSqlTranslator(Me)
        Dim r As StatementResult = Run(tr.Translate(t), tr, False)
        r.CurCmd = curCmd
        Return r
    End Function

    Private Sub Exec(t As List(Of Token), results As List(Of StatementResult))
        Dim i As Integer = 1
        If t.Count > 1 AndAlso t(1).Kind = TokenKind.Var AndAlso t.Count > 2 AndAlso t(2).IsSym("=") Then i = 3 ' EXEC @rc = proc
        If t(i).IsSym("(") Then
            Dim close As Integer = TSqlTranslator.FindClose(t, i)
            Dim saved As New Dictionary(Of String, Object)(_Vars)
            Execute(Convert.ToString(Evaluate(t.GetRange(i + 1, close - i - 1))), saved, results)
            Return
        End If
        Dim nameEnd As Integer = i
        While nameEnd + 2 < t.Count AndAlso t(nameEnd + 1).IsSym(".")
            nameEnd += 2
        End While
        Dim proc As String = t(nameEnd).Text
        Dim named As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim positional As New List(Of Object)
        If nameEnd + 1 < t.Count Then
            For Each arg As List(Of Token) In TSqlTranslator.SplitTop(t, nameEnd + 1, t.Count - 1)
                Dim valueTokens As List(Of Token) = arg
                If arg.Count > 2 AndAlso arg(0).Kind = TokenKind.Var AndAlso arg(1).IsSym("=") Then valueTokens = arg.Skip(2).ToList()
                valueTokens = valueTokens.Where(Function(x) Not x.IsWord("OUTPUT", "OUT")).ToList()
                Dim value As Object
                If valueTokens.Count = 1 AndAlso valueTokens(0).Kind = TokenKind.Word AndAlso Not valueTokens(0).IsWord("NULL") Then
                    value = valueTokens(0).Text ' bare words are strings in EXEC arguments
                Else
                    value = Evaluate(valueTokens)
                End If
                If arg IsNot valueTokens AndAlso arg.Count > 2 AndAlso arg(1).IsSym("=") Then named(arg(0).Text) = value Else positional.Add(value)
            Next
        End If
        Dim argAt = Function(n As String, p As Integer) As Object
                        If named.ContainsKey(n) Then Return named(n)
                        If p < positional.Count Then Return positional(p)
                        Return Nothing
                    End Function
        Select Case proc.ToLowerInvariant()
            Case "sp_executesql"
                Dim p As New Dictionary(Of String, Object)(named, StringComparer.OrdinalIgnoreCase)
                Execute(Convert.ToString(argAt("@stmt", 0)), p, results)
            Case "sp_attach_db", "sp_attach_single_file_db"
                _Host.AttachDatabase(Convert.ToString(argAt("@dbname", 0)))
            ' These procedures return without any effect here, while on SQL Server sp_detach_db
            ' detaches the database, sp_configure changes a server option and the others change
            ' logins, roles, ownership, options or plans.
            Case "sp_detach_db", "sp_updatestats", "sp_configure", "sp_dboption", "sp_addlogin", "sp_grantdbaccess", "sp_addrolemember", "sp_changedbowner", "sp_recompile"
                ' nothing to do on SQLite
            Case "sp_rename"
                Dim objName As String = Convert.ToString(argAt("@objname", 0))
                Dim newName As String = Convert.ToString(argAt("@newname", 1))
                Dim kind As String = Convert.ToString(If(argAt("@objtype", 2), ""))
                Dim parts As String() = objName.Replace("[", "").Replace("]", "").Split("."c)
                If kind.Equals("COLUMN", StringComparison.OrdinalIgnoreCase) Then
                    Raw("ALTER TABLE " & TSqlTranslator.QuoteName(parts(parts.Length - 2)) & " RENAME COLUMN " & TSqlTranslator.QuoteName(parts(parts.Length - 1)) & " TO " & TSqlTranslator.QuoteName(newName))
                Else
                    Raw("ALTER TABLE " & TSqlTranslator.QuoteName(parts(parts.Length - 1)) & " RENAME TO " & TSqlTranslator.QuoteName(newName))
                End If
                _TextColumns = Nothing
            Case Else
                ' Any other procedure, a database's own included, fails with 2812, and CREATE
                ' PROCEDURE, FUNCTION or TRIGGER fails with 156 (see Create); SQL Server creates
                ' such objects and runs them.
                Throw New SqlErrorException(2812, "Could not find stored procedure '" & proc & "'.")
        End Select
    End Sub

    Private Sub Backup(t As List(Of Token))
        Dim name As String = t(2).Text
        Dim diskAt As Integer = t.FindIndex(Function(x) x.IsWord("DISK"))
        If diskAt < 0 Then Return
        Dim target As String = Convert.ToString(Evaluate(t.Skip(diskAt + 2).Take(1).ToList())).Replace("\"c, "/"c)
        ' An existing backup file is deleted and rewritten each time, so INIT or NOINIT makes no
        ' difference; SQL Server appends a new backup set to the file by default.
        If File.Exists(target) Then File.Delete(target)
        Dim schema As String = SchemaFor(name)
        Raw("VACUUM " & If(schema Is Nothing, "main", TSqlTranslator.QuoteName(schema)) & " INTO '" & target.Replace("'", "''") & "'")
    End Sub

    ''' <summary>A backup (the database file BACKUP wrote) becomes the new database; its MOVE targets are the server's own.</summary>
    Private Sub Restore(t As List(Of Token))
        Dim diskAt As Integer = t.FindIndex(Function(x) x.IsWord("DISK"))
        Dim source As String = Convert.ToString(Evaluate(t.Skip(diskAt + 2).Take(1).ToList())).Replace("\"c, "/"c)
        ' An existing database is always refused with 3154, whatever the WITH options; SQL Server
        ' lets RESTORE WITH REPLACE overwrite it.
        If _Host.Exists(t(2).Text) Then Throw New SqlErrorException(3154, "The backup set holds a backup of a database other than the existing '" & t(2).Text & "' database.")
        If Not File.Exists(source) Then Throw New SqlErrorException(3201, "Cannot open backup device '" & source & "'. Operating system error 2(The system cannot find the file specified.).")
        File.Copy(source, _Host.FileOf(t(2).Text))
    End Sub

#End Region

#Region "DDL"

    Private Sub Create(t As List(Of Token))
        Dim i As Integer = 1
        Dim unique As Boolean = False
        While t(i).IsWord("UNIQUE", "CLUSTERED", "NONCLUSTERED", "OR")
            If t(i).IsWord("UNIQUE") Then unique = True
            i += 1
        End While
        Dim tr As New TSqlTranslator(Me)
        Select Case t(i).Text.ToUpperInvariant()
            Case "DATABASE"
                _Host.CreateDatabase(t(i + 1).Text, Nothing)
            Case "TABLE"
                Raw(SqlDdl.CreateTable(t, i + 1, tr))
            Case "INDEX"
                Dim onAt As Integer = t.FindIndex(Function(x) x.IsWord("ON"))
                Dim open As Integer = t.FindIndex(onAt, Function(x) x.IsSym("("))
                Dim cols As List(Of String) = TSqlTranslator.SplitTop(t, open + 1, TSqlTranslator.FindClose(t, open) - 1).Select(Function(c) TSqlTranslator.QuoteName(c(0).Text) & If(c.Count > 1 AndAlso c(1).IsWord("DESC"), " DESC", "")).ToList()
                Raw("CREATE " & If(unique, "UNIQUE ", "") & "INDEX IF NOT EXISTS " & TSqlTranslator.QuoteName(t(i + 1).Text) & " ON " & tr.Emit(t.GetRange(onAt + 1, open - onAt - 1)) & " (" & String.Join(", ", cols) & ")")
            Case "VIEW"
                Dim asAt As Integer = t.FindIndex(Function(x) x.IsWord("AS"))
                Dim name As String = tr.Emit(t.GetRange(i + 1, asAt - i - 1))
                Dim body As String = tr.Translate(t.Skip(asAt + 1).ToList())
                Try
                    Raw("CREATE VIEW " & name & " AS " & body)
                Catch ex As SqlErrorException When ex.Message.Contains("cannot reference objects in database")
                    ' SQLite keeps no view over another database: the database keeps its body (ShadowViews).
                    Raw("CREATE VIEW " & name & " AS SELECT '" & body.Replace("'", "''") & "' AS tsql_view")
                    ShadowViews()
                End Try
            Case "STATISTICS"
            Case Else
                Throw New SqlErrorException(156, "CREATE " & t(i).Text & " is not supported by this server.")
        End Select
        _TextColumns = Nothing
    End Sub

    Private Sub Alter(t As List(Of Token))
        If Not t(1).IsWord("TABLE") Then
            If t(1).IsWord("VIEW") Then
                Dim asAt As Integer = t.FindIndex(Function(x) x.IsWord("AS"))
                Dim translator As New TSqlTranslator(Me)
                Dim name As String = translator.Emit(t.GetRange(2, asAt - 2))
                Raw("DROP VIEW IF EXISTS " & name)
                Raw("CREATE VIEW " & name & " AS " & translator.Translate(t.Skip(asAt + 1).ToList()))
            End If
            If t(1).IsWord("INDEX") AndAlso t.Last().IsWord("REBUILD") Then Raw("REINDEX " & New TSqlTranslator(Me).Emit(t.GetRange(4, t.Count - 5)))
            Return ' ALTER DATABASE: nothing to do on SQLite
        End If
        Dim tr As New TSqlTranslator(Me)
        Dim k As Integer = 3
        While k < t.Count AndAlso t(k - 1).IsSym(".") : k += 2 : End While
        Dim table As String = tr.Emit(t.GetRange(2, k - 2))
        While k < t.Count AndAlso t(k).IsWord("WITH", "CHECK", "NOCHECK")
            k += 1
        End While
        If k >= t.Count Then Return
        If t(k).IsWord("ADD") Then
            For Each def As List(Of Token) In TSqlTranslator.SplitTop(t, k + 1, t.Count - 1)
                ' Constraints and defaults named in ALTER TABLE ADD are skipped and never
                ' enforced, while SQL Server adds them to the table.
                If def.Count = 0 OrElse def(0).IsWord("CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK", "DEFAULT") Then Continue For
                If def(0).IsWord("COLUMN") Then def.RemoveAt(0)
                Raw("ALTER TABLE " & table & " ADD COLUMN " & SqlDdl.ColumnDef(def, tr, True, Nothing))
            Next
        ElseIf t(k).IsWord("DROP") AndAlso k + 1 < t.Count AndAlso t(k + 1).IsWord("COLUMN") Then
            For Each part As List(Of Token) In TSqlTranslator.SplitTop(t, k + 2, t.Count - 1)
                Dim col As Token = part.Last()
                ' SQLite cannot drop an indexed column: drop those indexes first
                Using c As SqliteCommand = _Cn.CreateCommand()
                    c.CommandText = "SELECT DISTINCT il.name FROM pragma_index_list(" & TSqlTranslator.QuoteName(t(k - 1).Text).Replace("""", "'") & ") il JOIN pragma_index_info(il.name) ii WHERE ii.name = @c COLLATE NOCASE AND il.origin = 'c'"
                    c.Parameters.Add(New SqliteParameter("@c", col.Text))
                    Dim idx As New List(Of String)
                    Using r As SqliteDataReader = c.ExecuteReader()
                        While r.Read() : idx.Add(r.GetString(0)) : End While
                    End Using
                    For Each n As String In idx
                        Raw("DROP INDEX " & TSqlTranslator.QuoteName(n))
                    Next
                End Using
                Raw("ALTER TABLE " & table & " DROP COLUMN " & TSqlTranslator.QuoteName(col.Text))
            Next
        End If
        ' ALTER COLUMN, DROP CONSTRAINT and constraint checks: SQLite keeps its columns loosely typed.
        _TextColumns = Nothing
    End Sub

    Private Sub Drop(t As List(Of Token))
        Dim kind As String = t(1).Text.ToUpperInvariant()
        Dim i As Integer = 2
        Dim ifExists As Boolean = False
        If i + 1 < t.Count AndAlso t(i).IsWord("IF") AndAlso t(i + 1).IsWord("EXISTS") Then ifExists = True : i += 2
        Dim tr As New TSqlTranslator(Me)
        Select Case kind
            Case "TABLE", "VIEW"
                For Each part As List(Of Token) In TSqlTranslator.SplitTop(t, i, t.Count - 1)
                    ' A view over another database: its TEMP VIEW first, then the view its database keeps.
                    If kind = "VIEW" AndAlso Not tr.Emit(part).Contains(".") Then Raw("DROP VIEW IF EXISTS temp." & tr.Emit(part))
                    Raw("DROP " & kind & If(ifExists, " IF EXISTS ", " ") & tr.Emit(part))
                Next
            Case "INDEX"
                For Each part As List(Of Token) In TSqlTranslator.SplitTop(t, i, t.Count - 1)
                    Dim name As Token = If(part.Count > 2 AndAlso part(1).IsSym("."), part(2), part(0))
                    Raw("DROP INDEX IF EXISTS " & TSqlTranslator.QuoteName(name.Text))
                Next
            Case "DATABASE"
                _Host.DropDatabase(t(i).Text)
            Case Else
                ' procedures, functions, triggers and statistics do not exist here
        End Select
        _TextColumns = Nothing
    End Sub

#End Region

#Region "Running SQL on SQLite"

    Private Function Scalar(sql As String, tr As TSqlTranslator, Optional positional As Object() = Nothing) As Object
        Using c As SqliteCommand = MakeCommand(sql, tr)
            If positional IsNot Nothing Then
                c.Parameters.Add(New SqliteParameter("@a", ToSqlite(positional(0))))
                c.Parameters.Add(New SqliteParameter("@b", ToSqlite(positional(1))))
            End If
            Try
                Dim v As Object = c.ExecuteScalar()
                Return If(v, DBNull.Value)
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
        End Using
    End Function

    Private Shared ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("SQLSERVER_TRACE") = "1"

    ''' <summary>Whether the statement only reads (a SELECT), for the transaction's read-only state.</summary>
    Private Shared Function IsQuery(sql As String) As Boolean
        Return sql.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function MakeCommand(sql As String, tr As TSqlTranslator) As SqliteCommand
        If Trace Then Console.Error.WriteLine("[" & _Database & "] " & sql)
        If sql.Contains("sys_databases") Then RefreshDatabases()
        If Not IsQuery(sql) Then _TranOnlyRead = False
        Dim c As SqliteCommand = _Cn.CreateCommand()
        c.CommandText = sql
        If tr IsNot Nothing Then
            For Each v As String In tr.UsedVariables
                Dim value As Object = Nothing
                If v = "@__rowcount" Then
                    value = If(_Vars.ContainsKey(v), _Vars(v), 0L)
                ElseIf v = "@__trancount" Then
                    value = CLng(_TranCount)
                ElseIf v = "@__fetch_status" Then
                    value = _FetchStatus
                ElseIf Not _Vars.TryGetValue(v, value) Then
                    Throw New SqlErrorException(137, "Must declare the scalar variable """ & v & """.", 15)
                End If
                c.Parameters.Add(New SqliteParameter(v, ToSqlite(value)))
                If Trace Then Console.Error.WriteLine("    " & v & " = " & Convert.ToString(ToSqlite(value)))
            Next
        End If
        Return c
    End Function

    ''' <summary>
    ''' Runs one translated statement; a statement that returns columns gives a result set. SQL
    ''' Server's reads (READ COMMITTED) hold no lock, so a transaction's first write waits for
    ''' another transaction's writes to end. SQLite refuses to turn a transaction's read lock into a
    ''' write lock while another transaction writes, so a transaction that has only read so far
    ''' starts again before it writes, and its write then waits its turn.
    ''' </summary>
    Private Function Run(sql As String, tr As TSqlTranslator, wantRows As Boolean) As StatementResult
        If _TranCount > 0 AndAlso _TranOnlyRead AndAlso _SavePoints.Count = 0 AndAlso Not IsQuery(sql) Then
            Raw("ROLLBACK")
            Raw("BEGIN")
        End If
        Dim result As New StatementResult()
        Using c As SqliteCommand = MakeCommand(sql, tr)
            Try
                Using r As SqliteDataReader = c.ExecuteReader()
                    If r.FieldCount > 0 Then
                        Dim decl(r.FieldCount - 1) As String
                        Dim names(r.FieldCount - 1) As String
                        For i As Integer = 0 To r.FieldCount - 1
                            decl(i) = r.GetDataTypeName(i)
                            names(i) = r.GetName(i)
                        Next
                        While r.Read()
                            Dim row(r.FieldCount - 1) As Object
                            For i As Integer = 0 To r.FieldCount - 1
                                Try
                                    row(i) = r.GetValue(i)
                                Catch ex As Exception
                                    row(i) = DBNull.Value
                                End Try
                            Next
                            result.Rows.Add(row)
                        End While
                        result.Columns = SqlTypes.Describe(names, decl, result.Rows)
                        result.RowCount = result.Rows.Count
                    Else
                        result.RowCount = Math.Max(r.RecordsAffected, 0)
                    End If
                End Using
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
        End Using
        _Vars("@__rowcount") = CLng(result.RowCount)
        If Not wantRows AndAlso result.Columns IsNot Nothing Then result.Columns = Nothing
        Return result
    End Function

    Private Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), 1L, 0L)
        If TypeOf v Is DateTime Then Return SqlTypes.FormatDate(DirectCast(v, DateTime))
        If TypeOf v Is Guid Then Return DirectCast(v, Guid).ToString("D").ToUpperInvariant()
        ' Decimal values reach SQLite as Double, so digits beyond about 15 significant figures are
        ' lost, unlike SQL Server's exact decimal type.
        If TypeOf v Is Decimal Then Return CDbl(DirectCast(v, Decimal))
        If TypeOf v Is TimeSpan Then Return DirectCast(v, TimeSpan).ToString()
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return Convert.ToInt64(v)
        ' Mono.Data.Sqlite reads text up to its first NUL, so text is kept as it reads back (a row read and written back still matches).
        If TypeOf v Is String AndAlso CStr(v).Contains(ControlChars.NullChar) Then Return CStr(v).Substring(0, CStr(v).IndexOf(ControlChars.NullChar))
        Return v
    End Function

    Private Shared Function MapError(ex As SqliteException) As SqlErrorException
        Dim m As String = ex.Message
        Dim detail As String = m.Substring(m.LastIndexOf(vbLf) + 1).Trim()
        Dim match As Match = Regex.Match(m, "no such table: (?:\w+\.)?(\S+)")
        If match.Success Then Return New SqlErrorException(208, "Invalid object name '" & match.Groups(1).Value & "'.")
        match = Regex.Match(m, "no such column: (\S+)")
        If match.Success Then Return New SqlErrorException(207, "Invalid column name '" & match.Groups(1).Value & "'.")
        match = Regex.Match(m, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If match.Success Then Return New SqlErrorException(515, "Cannot insert the value NULL into column '" & match.Groups(2).Value & "', table '" & match.Groups(1).Value & "'; column does not allow nulls.")
        ' Every UNIQUE failure, of a constraint or of a unique index, becomes 2627 without the
        ' constraint's name; SQL Server gives 2601 for a unique index and names the constraint or
        ' index.
        If m.Contains("UNIQUE constraint failed") Then Return New SqlErrorException(2627, "Violation of UNIQUE KEY constraint. Cannot insert duplicate key. (" & detail & ")", 14)
        match = Regex.Match(m, "no such function: (\w+)")
        If match.Success Then Return New SqlErrorException(195, "'" & match.Groups(1).Value & "' is not a recognized built-in function name.", 15)
        If m.Contains("already exists") Then Return New SqlErrorException(2714, "There is already an object named in the database. (" & detail & ")")
        If m.Contains("syntax error") Then Return New SqlErrorException(102, "Incorrect syntax (" & detail & ").", 15)
        ' A lock SQLite cannot get is reported as deadlock 1205, whereas SQL Server by default
        ' keeps waiting for the lock and gives 1205 only to a real deadlock's victim.
        If m.Contains("locked") OrElse m.Contains("busy") Then Return New SqlErrorException(1205, "Transaction was deadlocked on lock resources with another process. (" & detail & ")", 13)
        Return New SqlErrorException(50000, detail)
    End Function

#End Region

End Class
