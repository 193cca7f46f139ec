' Stand-in for SQL Server (stubs/SqlServer): gives result columns their SQL Server types, from the
' declared column types kept in SQLite or, for expressions, from the values, and shapes the
' values to match.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Module SqlTypes

    Private ReadOnly DateText As New Regex("^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}(:\d{2}(\.\d+)?)?)?$")
    ' An unnamed expression comes back from SQLite under its own text; SQL Server leaves it unnamed.
    Private ReadOnly ExpressionText As New Regex("^\d|^@|[()'+*/|,=<>]|^-|^\s*$")
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Function Describe(names As String(), decl As String(), rows As List(Of Object())) As List(Of ColumnInfo)
        Dim cols As New List(Of ColumnInfo)
        For i As Integer = 0 To names.Length - 1
            Dim c As ColumnInfo = FromDeclared(decl(i))
            If c Is Nothing Then c = Infer(rows, i)
            c.Name = If(ExpressionText.IsMatch(names(i)), "", names(i))
            For Each row As Object() In rows
                row(i) = Shape(c, row(i))
            Next
            cols.Add(c)
        Next
        Return cols
    End Function

    Public Function SplitType(decl As String, ByRef args As String()) As String
        decl = If(decl, "").Trim()
        Dim open As Integer = decl.IndexOf("("c)
        If open < 0 Then
            args = New String() {}
            Return decl.ToUpperInvariant()
        End If
        Dim close As Integer = decl.IndexOf(")"c, open)
        If close < 0 Then close = decl.Length
        args = decl.Substring(open + 1, close - open - 1).Split(","c).Select(Function(a) a.Trim()).ToArray()
        Return decl.Substring(0, open).Trim().ToUpperInvariant()
    End Function

    Private Function ArgInt(args As String(), index As Integer, fallback As Integer) As Integer
        Dim v As Integer
        If index < args.Length AndAlso Integer.TryParse(args(index), v) Then Return v
        If index < args.Length AndAlso args(index).Equals("max", StringComparison.OrdinalIgnoreCase) Then Return -1
        Return fallback
    End Function

    Public Function FromDeclared(decl As String) As ColumnInfo
        Dim args As String() = Nothing
        Dim base As String = SplitType(decl, args)
        Select Case base
            Case "" : Return Nothing
            Case "INT", "INTEGER" : Return New ColumnInfo With {.SqlType = "int"}
            Case "BIGINT" : Return New ColumnInfo With {.SqlType = "bigint"}
            Case "SMALLINT" : Return New ColumnInfo With {.SqlType = "smallint"}
            Case "TINYINT" : Return New ColumnInfo With {.SqlType = "tinyint"}
            Case "BIT" : Return New ColumnInfo With {.SqlType = "bit"}
            Case "FLOAT", "DOUBLE", "DOUBLE PRECISION" : Return New ColumnInfo With {.SqlType = "float"}
            Case "REAL" : Return New ColumnInfo With {.SqlType = "real"}
            Case "MONEY", "SMALLMONEY" : Return New ColumnInfo With {.SqlType = "money"}
            Case "DECIMAL", "NUMERIC"
                Return New ColumnInfo With {.SqlType = "decimal", .Precision = CByte(ArgInt(args, 0, 18)), .Scale = CByte(ArgInt(args, 1, 0))}
            ' DATE, SMALLDATETIME, DATETIME2 and DATETIMEOFFSET all become datetime here, while
            ' SQL Server reports each as its own type.
            Case "DATETIME", "DATE", "SMALLDATETIME", "DATETIME2", "DATETIMEOFFSET" : Return New ColumnInfo With {.SqlType = "datetime"}
            Case "UNIQUEIDENTIFIER" : Return New ColumnInfo With {.SqlType = "uniqueidentifier"}
            Case "VARBINARY", "BINARY" : Return New ColumnInfo With {.SqlType = "varbinary", .Length = ArgInt(args, 0, 1)}
            Case "IMAGE", "BLOB" : Return New ColumnInfo With {.SqlType = "varbinary", .Length = -1}
            ' SQL Server reports text, ntext and xml as their own types, but here they become
            ' nvarchar(max).
            Case "TEXT", "NTEXT", "XML" : Return New ColumnInfo With {.SqlType = "nvarchar", .Length = -1}
            Case "SYSNAME" : Return New ColumnInfo With {.SqlType = "nvarchar", .Length = 128}
        End Select
        ' Every CHAR type becomes nvarchar here, unlike SQL Server's char and varchar. A VARCHAR
        ' with no length gets 30, which SQL Server uses only in CAST and CONVERT; in a column
        ' declaration it uses 1.
        If base.Contains("CHAR") Then Return New ColumnInfo With {.SqlType = "nvarchar", .Length = ArgInt(args, 0, If(base.StartsWith("VAR") OrElse base.StartsWith("NVAR"), 30, 1))}
        Return Nothing
    End Function

    Private Function Infer(rows As List(Of Object()), i As Integer) As ColumnInfo
        Dim hasLong, hasDouble, hasText, hasBlob, allDates As Boolean
        allDates = True
        Dim bigger As Boolean = False
        Dim longest As Integer = 0
        Dim other As Object = Nothing
        For Each row As Object() In rows
            Dim v As Object = row(i)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
            If TypeOf v Is Long OrElse TypeOf v Is Integer Then
                hasLong = True
                Dim n As Long = Convert.ToInt64(v)
                If n > Integer.MaxValue OrElse n < Integer.MinValue Then bigger = True
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Single Then
                hasDouble = True
            ElseIf TypeOf v Is String Then
                hasText = True
                Dim s As String = DirectCast(v, String)
                longest = Math.Max(longest, s.Length)
                If Not DateText.IsMatch(s) Then allDates = False
            ElseIf TypeOf v Is Byte() Then
                hasBlob = True
            ElseIf other Is Nothing Then
                other = v
            End If
        Next
        If hasBlob Then Return New ColumnInfo With {.SqlType = "varbinary", .Length = -1}
        If hasText Then
            If allDates AndAlso Not hasLong AndAlso Not hasDouble Then Return New ColumnInfo With {.SqlType = "datetime"}
            Return New ColumnInfo With {.SqlType = "nvarchar", .Length = If(longest > 4000, -1, 4000)}
        End If
        If hasDouble Then Return New ColumnInfo With {.SqlType = "float"}
        If hasLong Then Return New ColumnInfo With {.SqlType = If(bigger, "bigint", "int")}
        If TypeOf other Is Boolean Then Return New ColumnInfo With {.SqlType = "bit"}
        If TypeOf other Is DateTime Then Return New ColumnInfo With {.SqlType = "datetime"}
        If TypeOf other Is Decimal Then Return New ColumnInfo With {.SqlType = "money"}
        If TypeOf other Is Guid Then Return New ColumnInfo With {.SqlType = "uniqueidentifier"}
        Return New ColumnInfo With {.SqlType = "int"}
    End Function

    Public Function ParseDate(v As Object) As DateTime?
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime)
        If TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v))
        Dim d As DateTime
        If DateTime.TryParse(Convert.ToString(v, Inv), Inv, DateTimeStyles.None, d) Then Return d
        If DateTime.TryParseExact(Convert.ToString(v, Inv), "yyyyMMdd", Inv, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    ''' <summary>A datetime as stored: text at SQL Server's precision of 1/300 second, so a value read back and sent again compares equal.</summary>
    Public Function FormatDate(d As DateTime) As String
        Dim ms As Double = Math.Round(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3) / 0.3)
        Return d.Date.AddMilliseconds(ms).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function

    ''' <summary>The value in the column's type, or DBNull when it cannot be had.</summary>
    Public Function Shape(c As ColumnInfo, v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Try
            Select Case c.SqlType
                Case "int", "bigint", "smallint", "tinyint"
                    ' Values are not range-checked for smallint or tinyint here, where SQL Server
                    ' raises an arithmetic overflow.
                    If TypeOf v Is String Then Return Long.Parse(DirectCast(v, String).Trim(), Inv)
                    If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), 1L, 0L)
                    Return Convert.ToInt64(v, Inv)
                Case "bit"
                    If TypeOf v Is String Then
                        Dim s As String = DirectCast(v, String).Trim()
                        ' Text other than '1' or 'true' gives False here, while SQL Server turns
                        ' any nonzero number text such as '2' into 1 and fails on other text.
                        Return s = "1" OrElse s.Equals("true", StringComparison.OrdinalIgnoreCase)
                    End If
                    Return Convert.ToDouble(v, Inv) <> 0
                Case "float", "real"
                    Return Convert.ToDouble(v, Inv)
                Case "money", "decimal"
                    Return Convert.ToDecimal(v, Inv)
                Case "datetime"
                    Dim d As DateTime? = ParseDate(v)
                    If d.HasValue Then Return d.Value
                    Return DBNull.Value
                Case "uniqueidentifier"
                    If TypeOf v Is Guid Then Return v
                    If TypeOf v Is Byte() AndAlso DirectCast(v, Byte()).Length = 16 Then Return New Guid(DirectCast(v, Byte()))
                    Return New Guid(Convert.ToString(v, Inv))
                Case "varbinary"
                    If TypeOf v Is Byte() Then Return v
                    Return Encoding.UTF8.GetBytes(Convert.ToString(v, Inv))
                Case Else
                    If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(v, Byte()))
                    If TypeOf v Is DateTime Then Return FormatDate(DirectCast(v, DateTime))
                    If TypeOf v Is Guid Then Return DirectCast(v, Guid).ToString("D").ToUpperInvariant()
                    If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), "1", "0")
                    Return Convert.ToString(v, Inv)
            End Select
        Catch ex As Exception
            ' A failed conversion gives DBNull here, where SQL Server raises a conversion error.
            Return DBNull.Value
        End Try
    End Function

End Module
