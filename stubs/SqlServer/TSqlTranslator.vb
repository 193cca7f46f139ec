' Stand-in for SQL Server (stubs/SqlServer): rewrites the T-SQL of one statement into SQLite's
' dialect: [names], dbo., three-part names, TOP, CAST/CONVERT, date functions, + on strings,
' table hints, @@ variables, OBJECT_ID, IDENT_CURRENT, date literals in comparisons and the
' sys.* / INFORMATION_SCHEMA views.

Public Interface ITranslationContext
    ''' <summary>Returns the SQLite schema name for a database named in a three-part name, or Nothing for the current one.</summary>
    Function SchemaFor(database As String) As String
    Function IsDatabase(name As String) As Boolean
    Function IsTextColumn(name As String) As Boolean
    Function IsTextVariable(name As String) As Boolean
    ReadOnly Property DatabaseName As String
End Interface

Public Class TSqlTranslator
    Private ReadOnly _Ctx As ITranslationContext
    Public ReadOnly UsedVariables As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' DATALENGTH becomes SQLite's length, which counts the characters of a text value, unlike SQL
    ''' Server, where DATALENGTH counts bytes; an nvarchar of 3 characters gives 3 here and 6 there.
    ''' </summary>
    Private Shared ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "ifnull"}, {"GETDATE", "tsql_getdate"}, {"SYSDATETIME", "tsql_getdate"}, {"CURRENT_TIMESTAMP", "tsql_getdate()"},
        {"GETUTCDATE", "tsql_getutcdate"}, {"LEN", "tsql_len"}, {"CHARINDEX", "tsql_charindex"}, {"SUBSTRING", "substr"},
        {"LEFT", "tsql_left"}, {"RIGHT", "tsql_right"}, {"YEAR", "tsql_year"}, {"MONTH", "tsql_month"}, {"DAY", "tsql_day"},
        {"NEWID", "tsql_newid"}, {"SCOPE_IDENTITY", "last_insert_rowid"}, {"DATALENGTH", "length"}, {"SPACE", "tsql_space"},
        {"REPLICATE", "tsql_replicate"}, {"SERVERPROPERTY", "tsql_serverproperty"}, {"DATABASEPROPERTYEX", "tsql_databaseproperty"},
        {"ISNUMERIC", "tsql_isnumeric"}, {"FLOOR", "tsql_floor"}, {"CEILING", "tsql_ceiling"}, {"CONCAT", "tsql_concat"},
        {"DATEADD", "tsql_dateadd"}, {"DATEDIFF", "tsql_datediff"}, {"DATEPART", "tsql_datepart"}, {"DATENAME", "tsql_datepart"},
        {"POWER", "tsql_power"}, {"SQUARE", "tsql_square"}, {"STR", "tsql_str"}, {"PATINDEX", "tsql_patindex"}}

    Private Shared ReadOnly TableHints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "READUNCOMMITTED", "READCOMMITTED",
        "PAGLOCK", "XLOCK", "SERIALIZABLE", "REPEATABLEREAD", "NOWAIT", "FASTFIRSTROW"}

    Private Shared ReadOnly StringFunctions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "SUBSTRING", "SUBSTR", "LEFT", "RIGHT", "REPLACE", "STR", "SPACE",
        "REPLICATE", "CHAR", "NCHAR", "CONCAT", "DATENAME", "tsql_left", "tsql_right", "tsql_str", "tsql_space", "tsql_replicate",
        "tsql_concat", "QUOTENAME", "NEWID"}

    Public Sub New(ctx As ITranslationContext)
        _Ctx = ctx
    End Sub

#Region "Helpers"

    Public Shared Function FindClose(t As List(Of Token), open As Integer) As Integer
        Dim depth As Integer = 0
        For i As Integer = open To t.Count - 1
            If t(i).IsSym("(") Then depth += 1
            If t(i).IsSym(")") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Return t.Count - 1
    End Function

    ''' <summary>Splits t(from..to) at commas standing at depth 0.</summary>
    Public Shared Function SplitTop(t As List(Of Token), from As Integer, [to] As Integer, Optional sep As String = ",") As List(Of List(Of Token))
        Dim parts As New List(Of List(Of Token))
        Dim cur As New List(Of Token)
        Dim depth As Integer = 0
        For i As Integer = from To [to]
            If t(i).IsSym("(") Then depth += 1
            If t(i).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso t(i).IsSym(sep) Then
                parts.Add(cur) : cur = New List(Of Token)
            Else
                cur.Add(t(i))
            End If
        Next
        If cur.Count > 0 Then parts.Add(cur)
        Return parts
    End Function

    Public Shared Function JoinText(t As IEnumerable(Of Token)) As String
        Return String.Join("", t.Select(Function(x) x.Text))
    End Function

    Private Shared Function Sym(s As String) As Token
        Return New Token(TokenKind.Sym, s)
    End Function
    Private Shared Function Word(s As String) As Token
        Return New Token(TokenKind.Word, s)
    End Function

#End Region

#Region "Rewrite"

    ''' <summary>Token-level rewrites, applied to each parenthesized level in turn.</summary>
    Public Function Rewrite(t As List(Of Token)) As List(Of Token)
        Dim o As New List(Of Token)
        Dim limit As String = Nothing
        Dim i As Integer = 0
        While i < t.Count
            Dim tk As Token = t(i)
            Dim nextOpen As Boolean = i + 1 < t.Count AndAlso t(i + 1).IsSym("(")
            If tk.IsWord("CAST") AndAlso nextOpen Then
                Dim close As Integer = FindClose(t, i + 1)
                Dim inner As List(Of Token) = t.GetRange(i + 2, close - i - 2)
                Dim asAt As Integer = -1, depth As Integer = 0
                For k As Integer = 0 To inner.Count - 1
                    If inner(k).IsSym("(") Then depth += 1
                    If inner(k).IsSym(")") Then depth -= 1
                    If depth = 0 AndAlso inner(k).IsWord("AS") Then asAt = k
                Next
                o.Add(Word("tsql_convert")) : o.Add(Sym("("))
                o.Add(New Token(TokenKind.Str, JoinText(inner.Skip(asAt + 1))))
                o.Add(Sym(","))
                o.AddRange(Rewrite(inner.Take(asAt).ToList()))
                o.Add(Sym(")"))
                i = close + 1
                Continue While
            End If
            If tk.IsWord("CONVERT") AndAlso nextOpen Then
                Dim close As Integer = FindClose(t, i + 1)
                Dim args As List(Of List(Of Token)) = SplitTop(t, i + 2, close - 1)
                o.Add(Word("tsql_convert")) : o.Add(Sym("("))
                o.Add(New Token(TokenKind.Str, JoinText(args(0))))
                For k As Integer = 1 To args.Count - 1
                    o.Add(Sym(",")) : o.AddRange(Rewrite(args(k)))
                Next
                o.Add(Sym(")"))
                i = close + 1
                Continue While
            End If
            If tk.IsWord("DATEADD", "DATEDIFF", "DATEPART", "DATENAME") AndAlso nextOpen AndAlso i + 2 < t.Count AndAlso t(i + 2).Kind = TokenKind.Word Then
                Dim close As Integer = FindClose(t, i + 1)
                o.Add(tk) : o.Add(Sym("(")) : o.Add(New Token(TokenKind.Str, t(i + 2).Text))
                o.AddRange(Rewrite(t.GetRange(i + 3, close - i - 3)))
                o.Add(Sym(")"))
                i = close + 1
                Continue While
            End If
            ' Only the first argument is used, so a type argument is ignored, unlike SQL Server,
            ' where OBJECT_ID('x', 'U') finds x only when it is a user table; the number returned
            ' is the sqlite_master rowid.
            If tk.IsWord("OBJECT_ID") AndAlso nextOpen Then
                Dim close As Integer = FindClose(t, i + 1)
                Dim args As List(Of List(Of Token)) = SplitTop(t, i + 2, close - 1)
                o.AddRange(TSqlLexer.Tokenize("(SELECT rowid FROM sqlite_master WHERE name = tsql_objname("))
                o.AddRange(Rewrite(args(0)))
                o.AddRange(TSqlLexer.Tokenize(") COLLATE NOCASE AND type IN ('table','view','index','trigger'))"))
                i = close + 1
                Continue While
            End If
            If tk.IsWord("IDENT_CURRENT") AndAlso nextOpen Then
                Dim close As Integer = FindClose(t, i + 1)
                o.AddRange(TSqlLexer.Tokenize("(SELECT seq FROM sqlite_sequence WHERE name = tsql_objname("))
                o.AddRange(Rewrite(t.GetRange(i + 2, close - i - 2)))
                o.AddRange(TSqlLexer.Tokenize(") COLLATE NOCASE)"))
                i = close + 1
                Continue While
            End If
            If tk.IsWord("OBJECT_NAME") AndAlso nextOpen Then
                Dim close As Integer = FindClose(t, i + 1)
                o.AddRange(TSqlLexer.Tokenize("(SELECT name FROM sqlite_master WHERE rowid = "))
                o.AddRange(Rewrite(t.GetRange(i + 2, close - i - 2)))
                o.Add(Sym(")"))
                i = close + 1
                Continue While
            End If
            ' The argument is skipped, so the current database name is always given, unlike SQL
            ' Server, where DB_NAME(id) names the database with that id.
            If tk.IsWord("DB_NAME") AndAlso nextOpen Then
                o.Add(New Token(TokenKind.Str, _Ctx.DatabaseName))
                i = FindClose(t, i + 1) + 1
                Continue While
            End If
            ' Table hints are dropped here and in the bare form below, so NOLOCK, UPDLOCK,
            ' HOLDLOCK and the rest take no locks and change no isolation, unlike SQL Server,
            ' which applies them.
            If tk.IsWord("WITH") AndAlso nextOpen AndAlso IsHintList(t, i + 1) Then
                i = FindClose(t, i + 1) + 1
                Continue While
            End If
            If tk.IsSym("(") AndAlso IsHintList(t, i) AndAlso i > 0 AndAlso t(i - 1).IsName Then
                i = FindClose(t, i) + 1
                Continue While
            End If
            ' PERCENT is skipped and the number becomes a plain LIMIT, so TOP 10 PERCENT gives at
            ' most 10 rows, unlike SQL Server, which returns ten percent of the rows.
            If tk.IsWord("TOP") AndAlso i > 0 AndAlso t(i - 1).IsWord("SELECT", "DISTINCT", "ALL") Then
                Dim j As Integer = i + 1
                If t(j).IsSym("(") Then
                    Dim close As Integer = FindClose(t, j)
                    limit = JoinText(Rewrite(t.GetRange(j + 1, close - j - 1)))
                    j = close + 1
                Else
                    limit = t(j).Text
                    j += 1
                End If
                If j < t.Count AndAlso t(j).IsWord("PERCENT") Then j += 1
                i = j
                Continue While
            End If
            If tk.IsSym("(") Then
                Dim close As Integer = FindClose(t, i)
                o.Add(tk)
                o.AddRange(Rewrite(t.GetRange(i + 1, close - i - 1)))
                o.Add(t(close))
                i = close + 1
                Continue While
            End If
            o.Add(tk)
            i += 1
        End While
        If limit IsNot Nothing Then
            o.Add(Word("LIMIT"))
            If limit.Length > 0 AndAlso Char.IsDigit(limit(0)) Then
                o.Add(New Token(TokenKind.Num, limit))
            Else
                o.Add(Sym("(")) : o.AddRange(TSqlLexer.Tokenize(limit)) : o.Add(Sym(")"))
            End If
        End If
        ConcatOperators(o)
        NormalizeDateLiterals(o)
        Return o
    End Function

    Private Shared ReadOnly DateLike As New Text.RegularExpressions.Regex("^\s*\d{1,4}[-/.]\d{1,2}[-/.]\d{1,4}([ T]\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?( ?[AaPp][Mm])?)?\s*$")
    Private Shared ReadOnly DateFormats As String() = {
        "M/d/yyyy", "M/d/yyyy h:mm tt", "M/d/yyyy h:mm:ss tt", "M/d/yyyy H:mm", "M/d/yyyy H:mm:ss", "M/d/yyyy H:mm:ss.fff",
        "M-d-yyyy", "M-d-yyyy H:mm:ss", "M.d.yyyy", "yyyy-M-d", "yyyy-M-d H:mm", "yyyy-M-d H:mm:ss", "yyyy-M-d H:mm:ss.FFFFFFF",
        "yyyy-M-dTH:mm:ss", "yyyy-M-dTH:mm:ss.FFFFFFF", "yyyy/M/d", "yyyy/M/d H:mm:ss", "M/d/yy"}

    ''' <summary>
    ''' SQL Server turns a text literal compared with or stored in a datetime into a datetime; dates
    ''' are stored here as text, so a date-like literal is written in the one stored form.
    ''' </summary>
    Private Shared Sub NormalizeDateLiterals(o As List(Of Token))
        ' Every date-like string literal is rewritten wherever it stands, unlike SQL Server, which
        ' keeps a literal as typed unless it is converted to a datetime; SELECT '1/2/2020' comes
        ' back in the stored date form here.
        For i As Integer = 0 To o.Count - 1
            If o(i).Kind <> TokenKind.Str OrElse Not DateLike.IsMatch(o(i).Text) Then Continue For
            Dim d As DateTime
            If DateTime.TryParseExact(o(i).Text.Trim(), DateFormats, Globalization.CultureInfo.GetCultureInfo("en-US"), Globalization.DateTimeStyles.AllowWhiteSpaces, d) Then
                o(i) = New Token(TokenKind.Str, SqlTypes.FormatDate(d))
            End If
        Next
    End Sub

    Private Shared Function IsHintList(t As List(Of Token), open As Integer) As Boolean
        Dim close As Integer = FindClose(t, open)
        If close <= open + 1 Then Return False
        For k As Integer = open + 1 To close - 1
            If Not (t(k).IsSym(",") OrElse (t(k).Kind = TokenKind.Word AndAlso TableHints.Contains(t(k).Text))) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Turns + into || where an operand is text.</summary>
    Private Sub ConcatOperators(o As List(Of Token))
        For i As Integer = 1 To o.Count - 2
            ' One text operand is enough to turn + into ||, unlike SQL Server, where type
            ' precedence decides: '1' + 2 gives 3 there and '12' here.
            If o(i).IsSym("+") AndAlso (IsTextEnd(o, i - 1) OrElse IsTextStart(o, i + 1)) Then
                o(i) = Sym("||")
            End If
        Next
    End Sub

    Private Function IsTextToken(tk As Token) As Boolean
        Select Case tk.Kind
            Case TokenKind.Str : Return True
            Case TokenKind.Var : Return _Ctx.IsTextVariable(tk.Text)
            Case TokenKind.Word, TokenKind.Quoted : Return _Ctx.IsTextColumn(tk.Text)
        End Select
        Return False
    End Function

    Private Function IsTextStart(o As List(Of Token), i As Integer) As Boolean
        Dim tk As Token = o(i)
        If tk.Kind = TokenKind.Word AndAlso i + 1 < o.Count AndAlso o(i + 1).IsSym("(") Then Return IsTextFunction(o, i)
        ' a dotted name: look at its last part
        Dim j As Integer = i
        While j + 2 < o.Count AndAlso o(j + 1).IsSym(".") AndAlso o(j + 2).IsName
            j += 2
        End While
        If tk.IsSym("(") Then Return IsTextStart(o, i + 1)
        Return IsTextToken(o(j))
    End Function

    Private Function IsTextEnd(o As List(Of Token), i As Integer) As Boolean
        Dim tk As Token = o(i)
        If tk.IsSym(")") Then
            Dim depth As Integer = 0
            For k As Integer = i To 0 Step -1
                If o(k).IsSym(")") Then depth += 1
                If o(k).IsSym("(") Then
                    depth -= 1
                    If depth = 0 Then
                        If k > 0 AndAlso o(k - 1).Kind = TokenKind.Word Then Return IsTextFunction(o, k - 1)
                        Return k + 1 < o.Count AndAlso IsTextStart(o, k + 1)
                    End If
                End If
            Next
            Return False
        End If
        Return IsTextToken(tk)
    End Function

    Private Function IsTextFunction(o As List(Of Token), i As Integer) As Boolean
        Dim name As String = o(i).Text
        If StringFunctions.Contains(name) Then Return True
        If name.Equals("tsql_convert", StringComparison.OrdinalIgnoreCase) AndAlso i + 2 < o.Count AndAlso o(i + 2).Kind = TokenKind.Str Then
            Return o(i + 2).Text.ToUpperInvariant().Contains("CHAR")
        End If
        If name.Equals("ifnull", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("ISNULL", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("COALESCE", StringComparison.OrdinalIgnoreCase) Then
            Return i + 2 < o.Count AndAlso IsTextStart(o, i + 2)
        End If
        Return False
    End Function

#End Region

#Region "Emit"

    ''' <summary>Rewrites and writes the statement as SQLite text.</summary>
    Public Function Translate(t As List(Of Token)) As String
        Return Emit(Rewrite(t))
    End Function

    Public Function Emit(t As List(Of Token)) As String
        Dim sb As New StringBuilder()
        Dim i As Integer = 0
        While i < t.Count
            Dim tk As Token = t(i)
            Select Case tk.Kind
                Case TokenKind.Word, TokenKind.Quoted
                    ' gather a dotted name
                    Dim parts As New List(Of Token) From {tk}
                    Dim j As Integer = i
                    While j + 1 < t.Count AndAlso t(j + 1).IsSym(".")
                        If j + 2 < t.Count AndAlso t(j + 2).IsSym(".") Then
                            parts.Add(New Token(TokenKind.Word, "")) : j += 1
                        ElseIf j + 2 < t.Count AndAlso (t(j + 2).IsName OrElse t(j + 2).IsSym("*")) Then
                            parts.Add(t(j + 2)) : j += 2
                        Else
                            Exit While
                        End If
                    End While
                    If parts.Count > 1 Then
                        sb.Append(EmitDotted(parts)).Append(" ")
                        i = j + 1
                        Continue While
                    End If
                    If tk.Kind = TokenKind.Quoted Then
                        sb.Append(QuoteName(tk.Text))
                    ElseIf i + 1 < t.Count AndAlso t(i + 1).IsSym("(") AndAlso Renames.ContainsKey(tk.Text) Then
                        sb.Append(Renames(tk.Text))
                    ElseIf tk.IsWord("CURRENT_TIMESTAMP") Then
                        sb.Append("tsql_getdate()")
                    ElseIf tk.Text.StartsWith("#") Then
                        sb.Append(QuoteName("temp_" & tk.Text.TrimStart("#"c)))
                    Else
                        sb.Append(tk.Text)
                    End If
                Case TokenKind.Str
                    sb.Append("'").Append(tk.Text.Replace("'", "''")).Append("'")
                Case TokenKind.Blob
                    sb.Append("X'").Append(If(tk.Text.Length Mod 2 = 1, "0", "")).Append(tk.Text).Append("'")
                Case TokenKind.Var
                    sb.Append(EmitVariable(tk.Text))
                Case Else
                    sb.Append(tk.Text)
            End Select
            sb.Append(" ")
            i += 1
        End While
        Return sb.ToString()
    End Function

    Public Shared Function QuoteName(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Private Function EmitVariable(name As String) As String
        If name.StartsWith("@@") Then
            Select Case name.ToUpperInvariant()
                Case "@@IDENTITY" : Return "last_insert_rowid()"
                ' @@ERROR is always 0 and @@SPID always 51, unlike SQL Server, where @@ERROR holds
                ' the error number of the last statement and @@SPID the session's own id.
                Case "@@ERROR" : Return "0"
                Case "@@SPID" : Return "51"
                Case "@@VERSION" : Return "'Microsoft SQL Server stand-in on SQLite'"
                Case "@@SERVERNAME" : Return "'SqlServer'"
                Case Else
                    Dim v As String = "@__" & name.Substring(2).ToLowerInvariant()
                    UsedVariables.Add(v)
                    Return v
            End Select
        End If
        Dim key As String = name.ToLowerInvariant()
        UsedVariables.Add(key)
        Return key
    End Function

    Private Function EmitDotted(parts As List(Of Token)) As String
        Dim names As List(Of String) = parts.Select(Function(p) p.Text).ToList()
        ' catalog views
        If names.Count = 2 AndAlso names(0).Equals("sys", StringComparison.OrdinalIgnoreCase) Then Return "sys_" & names(1).ToLowerInvariant()
        If names.Count = 2 AndAlso names(0).Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) Then Return "INFORMATION_SCHEMA_" & names(1).ToUpperInvariant()
        If names.Count = 3 AndAlso names(1).Equals("sys", StringComparison.OrdinalIgnoreCase) Then Return "sys_" & names(2).ToLowerInvariant()
        If names.Count = 3 AndAlso names(1).Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) AndAlso names(2).Equals("TABLES", StringComparison.OrdinalIgnoreCase) AndAlso _Ctx.SchemaFor(names(0)) IsNot Nothing Then
            Return "(SELECT '" & names(0).Replace("'", "''") & "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM " & QuoteName(_Ctx.SchemaFor(names(0))) & ".sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%')"
        End If
        If names.Count = 3 AndAlso names(1).Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) Then Return "INFORMATION_SCHEMA_" & names(2).ToUpperInvariant()
        ' drop the schema part (dbo, or empty as in db..table), wherever it stands before the last part
        Dim schemaAfterFirst As Boolean = names.Count > 2 AndAlso (names(1).Length = 0 OrElse names(1).Equals("dbo", StringComparison.OrdinalIgnoreCase))
        For k As Integer = names.Count - 2 To 0 Step -1
            If names(k).Length = 0 OrElse names(k).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then names.RemoveAt(k)
        Next
        ' a database name in front becomes the attached schema, or goes when it is the current one
        If names.Count >= 2 AndAlso (schemaAfterFirst OrElse names.Count >= 3) AndAlso _Ctx.IsDatabase(names(0)) Then
            Dim schema As String = _Ctx.SchemaFor(names(0))
            names.RemoveAt(0)
            If schema IsNot Nothing Then names.Insert(0, schema)
        End If
        If names.Count > 3 Then names.RemoveRange(0, names.Count - 3)
        Return String.Join(".", names.Select(Function(n) If(n = "*", n, QuoteName(n))))
    End Function

#End Region

End Class
