' Stand-in for SQL Server (stubs/SqlServer): splits T-SQL text into tokens and statements.

Public Enum TokenKind
    Word
    Quoted
    Str
    Num
    Var
    Sym
    Blob
End Enum

Public Class Token
    Public Kind As TokenKind
    Public Text As String
    Public Sub New(kind As TokenKind, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub
    Public Function IsWord(ParamArray words As String()) As Boolean
        If Kind <> TokenKind.Word Then Return False
        For Each w As String In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsSym(s As String) As Boolean
        Return Kind = TokenKind.Sym AndAlso Text = s
    End Function
    ''' <summary>Identifier text of a word or a [quoted] name.</summary>
    Public ReadOnly Property Name As String
        Get
            Return Text
        End Get
    End Property
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TokenKind.Word OrElse Kind = TokenKind.Quoted
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

Public Module TSqlLexer

    Public Function Tokenize(sql As String) As List(Of Token)
        Dim list As New List(Of Token)
        Dim i As Integer = 0
        Dim n As Integer = sql.Length
        While i < n
            Dim c As Char = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e As Integer = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder()
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            i += 1 : Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                list.Add(New Token(TokenKind.Str, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close As Char = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder()
                i += 1
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then
                            sb.Append(close) : i += 2
                        Else
                            i += 1 : Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                list.Add(New Token(TokenKind.Quoted, sb.ToString()))
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                Dim s As Integer = i + 2
                i = s
                While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                list.Add(New Token(TokenKind.Blob, sql.Substring(s, i - s)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s As Integer = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                list.Add(New Token(TokenKind.Num, sql.Substring(s, i - s)))
            ElseIf c = "@"c OrElse c = "#"c OrElse Char.IsLetter(c) OrElse c = "_"c Then
                Dim s As Integer = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c) : i += 1 : End While
                Dim text As String = sql.Substring(s, i - s)
                list.Add(New Token(If(c = "@"c, TokenKind.Var, TokenKind.Word), text))
            Else
                Dim two As String = If(i + 1 < n, sql.Substring(i, 2), "")
                ' Of the compound assignments only += and -= become one token here. SQL Server's
                ' *=, /=, %=, &=, ^= and |= come out as two symbols.
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" OrElse two = "+=" OrElse two = "-=" OrElse two = "!<" OrElse two = "!>" Then
                    list.Add(New Token(TokenKind.Sym, two)) : i += 2
                Else
                    list.Add(New Token(TokenKind.Sym, c.ToString())) : i += 1
                End If
            End If
        End While
        Return list
    End Function

    ''' <summary>Words that begin a new statement when they stand at depth 0.</summary>
    Private ReadOnly StatementWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "DROP", "CREATE", "ALTER", "EXEC", "EXECUTE", "SET", "DECLARE",
        "BEGIN", "END", "ELSE", "PRINT", "RETURN", "IF", "RAISERROR", "COMMIT", "ROLLBACK", "SAVE", "TRUNCATE", "USE",
        "WHILE", "DBCC", "BACKUP", "RESTORE", "GO", "CHECKPOINT", "GRANT", "DENY", "REVOKE", "OPEN", "FETCH", "CLOSE", "DEALLOCATE"}

    ''' <summary>True when tokens(pos) starts a new statement after the statement that began at start.</summary>
    Public Function StartsStatement(tokens As List(Of Token), start As Integer, pos As Integer) As Boolean
        Dim t As Token = tokens(pos)
        If t.IsSym(";") Then Return True
        ' GO starts a statement here like a T-SQL keyword, though in SQL Server it is a batch
        ' separator read by client tools, not a statement.
        If t.Kind <> TokenKind.Word OrElse Not StatementWords.Contains(t.Text) Then Return False
        Dim first As Token = tokens(start)
        Dim prev As Token = If(pos > 0, tokens(pos - 1), Nothing)
        If prev IsNot Nothing AndAlso (prev.IsSym("(") OrElse prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT", "ON", "AS", "FOR", "NOT", "EXISTS")) Then Return False
        If prev IsNot Nothing AndAlso prev.IsSym(".") Then Return False
        Select Case t.Text.ToUpperInvariant()
            Case "SELECT"
                If first.IsWord("INSERT") Then
                    For k As Integer = start To pos - 1
                        If tokens(k).IsWord("VALUES", "SELECT") Then Return True
                    Next
                    Return False
                End If
            Case "SET"
                If first.IsWord("UPDATE", "CREATE", "ALTER") Then Return False
            Case "DELETE", "UPDATE"
                If first.IsWord("CREATE", "ALTER") Then Return False
            Case "EXEC", "EXECUTE"
                If first.IsWord("INSERT") AndAlso pos - start <= 8 Then Return False
            Case "END", "ELSE"
                ' CASE ... ELSE ... END is part of an expression.
                Dim depth As Integer = 0
                For k As Integer = start To pos - 1
                    If tokens(k).IsWord("CASE") Then depth += 1
                    If tokens(k).IsWord("END") Then depth -= 1
                Next
                If depth > 0 Then Return False
        End Select
        Return True
    End Function

End Module
