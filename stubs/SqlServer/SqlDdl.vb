' Stand-in for SQL Server (stubs/SqlServer): CREATE TABLE and column definitions in SQLite's
' form. The T-SQL type names stay as the declared types, so results report SQL Server types;
' an IDENTITY column becomes SQLite's INTEGER PRIMARY KEY AUTOINCREMENT and text columns
' compare without regard to case, as under SQL Server's default collation. A NULL written to a
' NOT NULL column with a default takes the default.

Public Module SqlDdl

    Private ReadOnly ConstraintWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOT", "NULL", "IDENTITY", "DEFAULT", "CONSTRAINT", "PRIMARY", "UNIQUE", "COLLATE", "ROWGUIDCOL", "REFERENCES",
        "CHECK", "FOREIGN", "SPARSE", "FILESTREAM", "CLUSTERED", "NONCLUSTERED"}

    Private Const NewIdSql As String = "upper(hex(randomblob(4))||'-'||hex(randomblob(2))||'-'||hex(randomblob(2))||'-'||hex(randomblob(2))||'-'||hex(randomblob(6)))"

    Public Function CreateTable(t As List(Of Token), nameStart As Integer, tr As TSqlTranslator) As String
        Dim open As Integer = t.FindIndex(nameStart, Function(x) x.IsSym("("))
        Dim close As Integer = TSqlTranslator.FindClose(t, open)
        Dim name As String = tr.Emit(t.GetRange(nameStart, open - nameStart))
        Dim identity As New List(Of String)
        Dim defs As New List(Of String)
        Dim primary As List(Of String) = Nothing
        For Each def As List(Of Token) In TSqlTranslator.SplitTop(t, open + 1, close - 1)
            If def.Count = 0 Then Continue For
            Dim d As List(Of Token) = def
            If d(0).IsWord("CONSTRAINT") Then d = d.Skip(2).ToList()
            If d(0).IsWord("PRIMARY", "UNIQUE") Then
                Dim o As Integer = d.FindIndex(Function(x) x.IsSym("("))
                Dim cols As List(Of String) = TSqlTranslator.SplitTop(d, o + 1, TSqlTranslator.FindClose(d, o) - 1).Select(Function(c) c(0).Text).ToList()
                If d(0).IsWord("PRIMARY") Then
                    primary = cols
                Else
                    defs.Add("UNIQUE (" & String.Join(", ", cols.Select(AddressOf TSqlTranslator.QuoteName)) & ")")
                End If
            ElseIf d(0).IsWord("FOREIGN", "CHECK") Then
                ' not enforced here
            Else
                defs.Add(ColumnDef(d, tr, False, identity))
            End If
        Next
        If primary IsNot Nothing AndAlso Not (primary.Count = 1 AndAlso identity.Contains(primary(0), StringComparer.OrdinalIgnoreCase)) Then
            defs.Add("PRIMARY KEY (" & String.Join(", ", primary.Select(AddressOf TSqlTranslator.QuoteName)) & ")")
        End If
        Return "CREATE TABLE " & name & " (" & String.Join(", ", defs) & ")"
    End Function

    ''' <summary>One column definition. identity collects the name of an IDENTITY column.</summary>
    Public Function ColumnDef(d As List(Of Token), tr As TSqlTranslator, forAlter As Boolean, identity As List(Of String)) As String
        Dim name As String = d(0).Text
        Dim i As Integer = 1
        Dim type As New StringBuilder()
        While i < d.Count AndAlso Not (d(i).Kind = TokenKind.Word AndAlso ConstraintWords.Contains(d(i).Text)) AndAlso Not d(i).IsWord("AS")
            If d(i).IsSym("(") Then
                Dim c As Integer = TSqlTranslator.FindClose(d, i)
                Dim args As String = TSqlTranslator.JoinText(d.GetRange(i + 1, c - i - 1))
                type.Append("(").Append(If(args.Equals("max", StringComparison.OrdinalIgnoreCase), "-1", args)).Append(")")
                i = c + 1
            Else
                If type.Length > 0 Then type.Append(" ")
                type.Append(d(i).Text)
                i += 1
            End If
        End While
        Dim typeName As String = type.ToString().ToUpperInvariant()
        If typeName = "TIMESTAMP" OrElse typeName = "ROWVERSION" Then
            ' Unlike SQL Server, which gives a rowversion column a new value on every insert and
            ' update, this column gets random bytes from its default only at insert and keeps them
            ' on update.
            Return TSqlTranslator.QuoteName(name) & " VARBINARY(8) NOT NULL DEFAULT (randomblob(8))"
        End If
        Dim isText As Boolean = typeName.Contains("CHAR") OrElse typeName.Contains("TEXT") OrElse typeName = "UNIQUEIDENTIFIER" OrElse typeName = "SYSNAME" OrElse typeName = "XML"
        Dim parts As New List(Of String)
        Dim isIdentity As Boolean = False
        Dim hasDefault As Boolean = False
        Dim notNull As Boolean = False
        While i < d.Count
            Dim tk As Token = d(i)
            If tk.IsWord("IDENTITY") Then
                isIdentity = True
                i += 1
                ' The IDENTITY seed and increment in parentheses are skipped. The column therefore
                ' numbers from 1 by 1 through AUTOINCREMENT, unlike SQL Server, which starts at
                ' the given seed and steps by the given increment.
                If i < d.Count AndAlso d(i).IsSym("(") Then i = TSqlTranslator.FindClose(d, i) + 1
            ElseIf tk.IsWord("NOT") AndAlso i + 1 < d.Count AndAlso d(i + 1).IsWord("NULL") Then
                notNull = True : i += 2
            ElseIf tk.IsWord("NOT") AndAlso i + 2 < d.Count AndAlso d(i + 1).IsWord("FOR") Then
                i += 3 ' NOT FOR REPLICATION
            ElseIf tk.IsWord("NULL") Then
                i += 1
            ElseIf tk.IsWord("CONSTRAINT") Then
                i += 2
            ElseIf tk.IsWord("DEFAULT") Then
                Dim e As Integer = i + 1
                If d(e).IsSym("(") Then
                    e = TSqlTranslator.FindClose(d, e) + 1
                Else
                    If d(e).IsSym("-") OrElse d(e).IsSym("+") Then e += 1
                    e += 1
                    If e < d.Count AndAlso d(e).IsSym("(") Then e = TSqlTranslator.FindClose(d, e) + 1
                End If
                Dim expr As String = tr.Translate(d.GetRange(i + 1, e - i - 1)).Replace("tsql_newid ( )", NewIdSql)
                parts.Add("DEFAULT (" & expr & ")")
                hasDefault = True
                i = e
            ElseIf tk.IsWord("PRIMARY") Then
                i += 2
                If i < d.Count AndAlso d(i).IsWord("CLUSTERED", "NONCLUSTERED") Then i += 1
                If Not isIdentity AndAlso Not forAlter Then parts.Add("PRIMARY KEY")
            ElseIf tk.IsWord("UNIQUE") Then
                i += 1
                If i < d.Count AndAlso d(i).IsWord("CLUSTERED", "NONCLUSTERED") Then i += 1
                If Not forAlter Then parts.Add("UNIQUE")
            ElseIf tk.IsWord("COLLATE") Then
                i += 2
            ElseIf tk.IsWord("REFERENCES", "FOREIGN") Then
                Exit While ' not enforced here
            ElseIf tk.IsWord("CHECK") AndAlso i + 1 < d.Count AndAlso d(i + 1).IsSym("(") Then
                i = TSqlTranslator.FindClose(d, i + 1) + 1
            Else
                i += 1 ' ROWGUIDCOL, SPARSE and the like
            End If
        End While
        Dim sb As New StringBuilder(TSqlTranslator.QuoteName(name))
        If isIdentity AndAlso Not forAlter Then
            sb.Append(" INTEGER PRIMARY KEY AUTOINCREMENT")
            If identity IsNot Nothing Then identity.Add(name)
        Else
            sb.Append(" ").Append(type.ToString())
            ' SQLite adds a NOT NULL column only with a default. A NULL written to a column that
            ' has a default takes the default, as the programs' typed rows leave such columns unset.
            If notNull AndAlso (hasDefault OrElse Not forAlter) Then sb.Append(If(hasDefault, " NOT NULL ON CONFLICT REPLACE", " NOT NULL"))
        End If
        For Each p As String In parts
            sb.Append(" ").Append(p)
        Next
        ' The COLLATE clause was dropped, so every text column here compares without regard to
        ' case, even one declared with a case-sensitive collation that SQL Server would honour.
        If isText Then sb.Append(" COLLATE NOCASE")
        Return sb.ToString()
    End Function

End Module
