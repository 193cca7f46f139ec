' Stand-in for SQL Server (stubs/SqlServer): the T-SQL built-in functions that SQLite lacks,
' registered as SQLite functions (the translator renames calls to tsql_*).
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Module SqlFunctions
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private _Registered As Boolean

    Public Sub Register()
        If _Registered Then Return
        _Registered = True
        For Each t As Type In GetType(SqlFunctions).Assembly.GetTypes()
            If t.IsSubclassOf(GetType(SqliteFunction)) Then SqliteFunction.RegisterFunction(t)
        Next
    End Sub

    Friend Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Friend Function Str(v As Object) As String
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(v, Byte()))
        Return Convert.ToString(v, Inv)
    End Function

    Friend Function Num(v As Object) As Double
        If TypeOf v Is String Then Return Double.Parse(DirectCast(v, String).Trim(), Inv)
        Return Convert.ToDouble(v, Inv)
    End Function

    Friend Function DateArg(v As Object) As DateTime
        Dim d As DateTime? = SqlTypes.ParseDate(v)
        If Not d.HasValue Then Throw New InvalidCastException("Conversion failed when converting date and/or time from character string.")
        Return d.Value
    End Function

    Friend Function AddPart(part As String, n As Long, d As DateTime) As DateTime
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return d.AddYears(CInt(n))
            Case "quarter", "qq", "q" : Return d.AddMonths(CInt(n * 3))
            Case "month", "mm", "m" : Return d.AddMonths(CInt(n))
            Case "week", "wk", "ww" : Return d.AddDays(n * 7)
            Case "hour", "hh" : Return d.AddHours(n)
            Case "minute", "mi", "n" : Return d.AddMinutes(n)
            Case "second", "ss", "s" : Return d.AddSeconds(n)
            Case "millisecond", "ms" : Return d.AddMilliseconds(n)
            ' A datepart not listed above adds days here. This includes microsecond, which SQL
            ' Server's DATEADD supports.
            Case Else : Return d.AddDays(n) ' day, dd, d, dayofyear, weekday
        End Select
    End Function

    Friend Function DiffPart(part As String, a As DateTime, b As DateTime) As Long
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return b.Year - a.Year
            Case "quarter", "qq", "q" : Return (b.Year - a.Year) * 4 + (b.Month - 1) \ 3 - (a.Month - 1) \ 3
            Case "month", "mm", "m" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "week", "wk", "ww" : Return CLng(Math.Floor((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays / 7))
            Case "hour", "hh" : Return Whole(b, a, TimeSpan.TicksPerHour)
            Case "minute", "mi", "n" : Return Whole(b, a, TimeSpan.TicksPerMinute)
            Case "second", "ss", "s" : Return Whole(b, a, TimeSpan.TicksPerSecond)
            Case "millisecond", "ms" : Return CLng((b - a).TotalMilliseconds)
            Case Else : Return CLng((b.Date - a.Date).TotalDays)
        End Select
    End Function

    ''' <summary>Boundaries of the given unit crossed between a and b.</summary>
    Private Function Whole(b As DateTime, a As DateTime, unit As Long) As Long
        Return (b.Ticks - b.Ticks Mod unit) \ unit - (a.Ticks - a.Ticks Mod unit) \ unit
    End Function

    Friend Function Part(unit As String, d As DateTime) As Long
        Select Case unit.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return d.Year
            Case "quarter", "qq", "q" : Return (d.Month - 1) \ 3 + 1
            Case "month", "mm", "m" : Return d.Month
            Case "dayofyear", "dy", "y" : Return d.DayOfYear
            Case "week", "wk", "ww" : Return Inv.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday)
            ' Sunday is always day 1 here, as under SQL Server's default DATEFIRST of 7. Unlike in
            ' SQL Server, SET DATEFIRST has no effect on the result.
            Case "weekday", "dw" : Return CInt(d.DayOfWeek) + 1
            Case "hour", "hh" : Return d.Hour
            Case "minute", "mi", "n" : Return d.Minute
            Case "second", "ss", "s" : Return d.Second
            Case "millisecond", "ms" : Return d.Millisecond
            Case Else : Return d.Day
        End Select
    End Function

    ''' <summary>CAST and CONVERT: the value in the named type, text dates in the given style.</summary>
    Friend Function ConvertTo(type As String, v As Object, style As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim args As String() = Nothing
        Dim base As String = SqlTypes.SplitType(type, args)
        Select Case base
            Case "INT", "INTEGER", "BIGINT", "SMALLINT", "TINYINT"
                If TypeOf v Is String Then
                    Dim s As String = DirectCast(v, String).Trim()
                    Dim n As Long
                    If Long.TryParse(s, NumberStyles.Integer, Inv, n) Then Return n
                    Dim d As DateTime? = If(s.Contains("-") OrElse s.Contains("/"), SqlTypes.ParseDate(s), Nothing)
                    ' A date string becomes its day count from 1900-01-01, so '1900-01-03' gives
                    ' 2. SQL Server instead fails to convert a varchar date string straight to
                    ' int.
                    If d.HasValue Then Return CLng((d.Value.Date - New DateTime(1900, 1, 1)).TotalDays)
                    Throw New InvalidCastException("Conversion failed when converting the varchar value '" & s & "' to data type int.")
                End If
                Return CLng(Math.Truncate(Num(v)))
            Case "BIT"
                ' Text such as 'true' or 'false' makes Num throw here, while SQL Server accepts
                ' those strings when converting to bit.
                Return If(Num(v) <> 0, 1L, 0L)
            Case "DECIMAL", "NUMERIC"
                Dim scale As Integer = 0
                If args.Length > 1 Then Integer.TryParse(args(1), scale)
                ' Only the scale is applied. Unlike SQL Server, a value too large for the declared
                ' precision raises no overflow error.
                Return Math.Round(Num(v), scale, MidpointRounding.AwayFromZero)
            Case "MONEY", "SMALLMONEY"
                Return Math.Round(Num(v), 4, MidpointRounding.AwayFromZero)
            Case "FLOAT", "REAL"
                Return Num(v)
            Case "DATETIME", "SMALLDATETIME", "DATETIME2"
                Return SqlTypes.FormatDate(DateArg(v))
            Case "DATE"
                Return SqlTypes.FormatDate(DateArg(v).Date)
            Case "UNIQUEIDENTIFIER"
                Return New Guid(Str(v)).ToString("D").ToUpperInvariant()
            Case "VARBINARY", "BINARY", "IMAGE"
                If TypeOf v Is Byte() Then Return v
                Return Encoding.UTF8.GetBytes(Str(v))
        End Select
        ' character types
        Dim text As String
        ' A style applies only to text that parses as a date and contains a hyphen. SQL Server
        ' also applies styles to datetime, float and money values, and it rejects style numbers
        ' that DateStyle sends to its default format.
        If Not IsNull(style) AndAlso (TypeOf v Is String AndAlso SqlTypes.ParseDate(v).HasValue AndAlso DirectCast(v, String).Contains("-")) Then
            text = DateStyle(DateArg(v), CInt(Num(style)))
        ElseIf TypeOf v Is Double Then
            text = DirectCast(v, Double).ToString(Inv)
        Else
            text = Str(v)
        End If
        Dim length As Integer
        ' With no length argument nothing is cut. By contrast, SQL Server's CAST and CONVERT to a
        ' character type with no length default to 30 characters.
        If args.Length > 0 AndAlso Integer.TryParse(args(0), length) AndAlso length > 0 AndAlso text.Length > length Then text = text.Substring(0, length)
        Return text
    End Function

    Private Function DateStyle(d As DateTime, style As Integer) As String
        Select Case style
            Case 1 : Return d.ToString("MM/dd/yy", Inv)
            Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
            Case 3 : Return d.ToString("dd/MM/yy", Inv)
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 10 : Return d.ToString("MM-dd-yy", Inv)
            Case 110 : Return d.ToString("MM-dd-yyyy", Inv)
            Case 12 : Return d.ToString("yyMMdd", Inv)
            Case 112 : Return d.ToString("yyyyMMdd", Inv)
            Case 8, 108 : Return d.ToString("HH:mm:ss", Inv)
            Case 20, 120 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
            Case 21, 121 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
            Case 126 : Return d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv)
            Case Else : Return d.ToString("MMM d yyyy h:mmtt", Inv)
        End Select
    End Function

    Friend Function TypeName(decl As Object) As String
        Dim args As String() = Nothing
        Dim base As String = SqlTypes.SplitType(Str(decl), args).ToLowerInvariant()
        If base = "integer" Then Return "int"
        Return base
    End Function

End Module

#Region "Functions"

<SqliteFunction(Name:="tsql_getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetDate : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return SqlTypes.FormatDate(DateTime.Now)
    End Function
End Class

<SqliteFunction(Name:="tsql_getutcdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetUtcDate : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return SqlTypes.FormatDate(DateTime.UtcNow)
    End Function
End Class

<SqliteFunction(Name:="tsql_newid", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnNewId : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return Guid.NewGuid().ToString("D").ToUpperInvariant()
    End Function
End Class

<SqliteFunction(Name:="tsql_len", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnLen : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return CLng(SqlFunctions.Str(a(0)).TrimEnd(" "c).Length)
    End Function
End Class

<SqliteFunction(Name:="tsql_charindex", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnCharIndex : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) OrElse SqlFunctions.IsNull(a(1)) Then Return DBNull.Value
        Dim start As Integer = If(a.Length > 2 AndAlso Not SqlFunctions.IsNull(a(2)), Math.Max(1, CInt(SqlFunctions.Num(a(2)))), 1)
        Dim s As String = SqlFunctions.Str(a(1))
        If start > s.Length Then Return 0L
        ' An empty search string finds the start position here: '' in 'abc' gives 1. SQL Server's
        ' CHARINDEX returns 0 in that case.
        Return CLng(s.IndexOf(SqlFunctions.Str(a(0)), start - 1, StringComparison.OrdinalIgnoreCase) + 1)
    End Function
End Class

<SqliteFunction(Name:="tsql_patindex", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnPatIndex : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) OrElse SqlFunctions.IsNull(a(1)) Then Return DBNull.Value
        ' Leading and trailing % are stripped and the match is unanchored. So 'ab%' is found at 3
        ' in 'xxab', where SQL Server's PATINDEX returns 0.
        Dim p As String = SqlFunctions.Str(a(0)).Trim("%"c)
        Dim rx As String = Regex.Escape(p).Replace("_", ".").Replace("%", ".*").Replace("\[", "[")
        Dim m As Match = Regex.Match(SqlFunctions.Str(a(1)), rx, RegexOptions.IgnoreCase)
        Return If(m.Success, CLng(m.Index + 1), 0L)
    End Function
End Class

<SqliteFunction(Name:="tsql_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnLeft : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Dim s As String = SqlFunctions.Str(a(0))
        ' A negative length gives an empty string here, unlike SQL Server, which raises an invalid
        ' length error.
        Return s.Substring(0, Math.Max(0, Math.Min(s.Length, CInt(SqlFunctions.Num(a(1))))))
    End Function
End Class

<SqliteFunction(Name:="tsql_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnRight : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Dim s As String = SqlFunctions.Str(a(0))
        Dim n As Integer = Math.Max(0, Math.Min(s.Length, CInt(SqlFunctions.Num(a(1)))))
        Return s.Substring(s.Length - n)
    End Function
End Class

<SqliteFunction(Name:="tsql_space", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnSpace : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        ' A negative count gives an empty string here, while SQL Server's SPACE returns NULL.
        Return New String(" "c, Math.Max(0, CInt(SqlFunctions.Num(a(0)))))
    End Function
End Class

<SqliteFunction(Name:="tsql_replicate", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnReplicate : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        ' A negative count gives an empty string here, while SQL Server's REPLICATE returns NULL.
        Return String.Concat(Enumerable.Repeat(SqlFunctions.Str(a(0)), Math.Max(0, CInt(SqlFunctions.Num(a(1))))))
    End Function
End Class

<SqliteFunction(Name:="tsql_str", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnStr : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Dim length As Integer = If(a.Length > 1, CInt(SqlFunctions.Num(a(1))), 10)
        Dim decimals As Integer = If(a.Length > 2, CInt(SqlFunctions.Num(a(2))), 0)
        ' A number wider than the length comes back in full, so 123456 with length 3 gives
        ' '123456'. SQL Server's STR would instead fill the field with asterisks.
        Return SqlFunctions.Num(a(0)).ToString("F" & decimals, Globalization.CultureInfo.InvariantCulture).PadLeft(length)
    End Function
End Class

<SqliteFunction(Name:="tsql_concat", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnConcat : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return String.Concat(a.Where(Function(x) Not SqlFunctions.IsNull(x)).Select(Function(x) SqlFunctions.Str(x)))
    End Function
End Class

<SqliteFunction(Name:="tsql_isnumeric", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnIsNumeric : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return 0L
        Dim d As Double
        Return If(Double.TryParse(SqlFunctions.Str(a(0)), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d), 1L, 0L)
    End Function
End Class

<SqliteFunction(Name:="tsql_floor", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnFloor : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return Math.Floor(SqlFunctions.Num(a(0)))
    End Function
End Class

<SqliteFunction(Name:="tsql_ceiling", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnCeiling : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return Math.Ceiling(SqlFunctions.Num(a(0)))
    End Function
End Class

<SqliteFunction(Name:="tsql_power", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnPower : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) OrElse SqlFunctions.IsNull(a(1)) Then Return DBNull.Value
        Return Math.Pow(SqlFunctions.Num(a(0)), SqlFunctions.Num(a(1)))
    End Function
End Class

<SqliteFunction(Name:="tsql_square", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnSquare : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return SqlFunctions.Num(a(0)) * SqlFunctions.Num(a(0))
    End Function
End Class

<SqliteFunction(Name:="tsql_year", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnYear : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return CLng(SqlFunctions.DateArg(a(0)).Year)
    End Function
End Class

<SqliteFunction(Name:="tsql_month", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnMonth : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return CLng(SqlFunctions.DateArg(a(0)).Month)
    End Function
End Class

<SqliteFunction(Name:="tsql_day", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnDay : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Return CLng(SqlFunctions.DateArg(a(0)).Day)
    End Function
End Class

<SqliteFunction(Name:="tsql_dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FnDateAdd : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(1)) OrElse SqlFunctions.IsNull(a(2)) Then Return DBNull.Value
        Return SqlTypes.FormatDate(SqlFunctions.AddPart(SqlFunctions.Str(a(0)), CLng(Math.Truncate(SqlFunctions.Num(a(1)))), SqlFunctions.DateArg(a(2))))
    End Function
End Class

<SqliteFunction(Name:="tsql_datediff", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FnDateDiff : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(1)) OrElse SqlFunctions.IsNull(a(2)) Then Return DBNull.Value
        Return SqlFunctions.DiffPart(SqlFunctions.Str(a(0)), SqlFunctions.DateArg(a(1)), SqlFunctions.DateArg(a(2)))
    End Function
End Class

<SqliteFunction(Name:="tsql_datepart", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnDatePart : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(1)) Then Return DBNull.Value
        Return SqlFunctions.Part(SqlFunctions.Str(a(0)), SqlFunctions.DateArg(a(1)))
    End Function
End Class

<SqliteFunction(Name:="tsql_convert", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnConvert : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return SqlFunctions.ConvertTo(SqlFunctions.Str(a(0)), a(1), If(a.Length > 2, a(2), Nothing))
    End Function
End Class

<SqliteFunction(Name:="tsql_objname", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnObjName : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If SqlFunctions.IsNull(a(0)) Then Return DBNull.Value
        Dim parts As String() = SqlFunctions.Str(a(0)).Replace("[", "").Replace("]", "").Split("."c)
        Return parts(parts.Length - 1)
    End Function
End Class

<SqliteFunction(Name:="tsql_serverproperty", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnServerProperty : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        ' Every recognised property gives a fixed value whatever the host is, except the machine
        ' and server names, which both give the local machine name.
        Select Case SqlFunctions.Str(a(0)).ToLowerInvariant()
            Case "productversion" : Return "15.0.2000.5"
            Case "productlevel" : Return "RTM"
            Case "edition" : Return "Express Edition (64-bit)"
            Case "machinename", "servername" : Return Environment.MachineName
            Case "engineedition" : Return 4L
            Case Else : Return DBNull.Value
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_databaseproperty", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnDatabaseProperty : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        ' The database name in a(0) is ignored, so every database reports the same fixed values.
        Select Case SqlFunctions.Str(a(1)).ToLowerInvariant()
            Case "recovery" : Return "SIMPLE"
            Case "status" : Return "ONLINE"
            Case "updateability" : Return "READ_WRITE"
            Case Else : Return DBNull.Value
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_typename", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnTypeName : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return SqlFunctions.TypeName(a(0))
    End Function
End Class

<SqliteFunction(Name:="tsql_charlength", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnCharLength : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Dim c As ColumnInfo = SqlTypes.FromDeclared(SqlFunctions.Str(a(0)))
        If c Is Nothing OrElse c.SqlType <> "nvarchar" Then Return DBNull.Value
        Return CLng(c.Length)
    End Function
End Class

<SqliteFunction(Name:="tsql_precision", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnPrecision : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Dim c As ColumnInfo = SqlTypes.FromDeclared(SqlFunctions.Str(a(0)))
        If c Is Nothing Then Return DBNull.Value
        Select Case c.SqlType
            Case "decimal" : Return CLng(c.Precision)
            Case "int" : Return 10L
            Case "bigint" : Return 19L
            Case "smallint" : Return 5L
            Case "tinyint" : Return 3L
            Case "money" : Return 19L
            Case "float" : Return 53L
            Case "real" : Return 24L
            Case Else : Return DBNull.Value
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_scale", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnScale : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Dim c As ColumnInfo = SqlTypes.FromDeclared(SqlFunctions.Str(a(0)))
        If c Is Nothing Then Return DBNull.Value
        Select Case c.SqlType
            Case "decimal" : Return CLng(c.Scale)
            Case "money" : Return 4L
            Case "int", "bigint", "smallint", "tinyint" : Return 0L
            Case Else : Return DBNull.Value
        End Select
    End Function
End Class

<SqliteFunction(Name:="tsql_maxlength", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnMaxLength : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Dim c As ColumnInfo = SqlTypes.FromDeclared(SqlFunctions.Str(a(0)))
        If c Is Nothing Then Return 4L
        Select Case c.SqlType
            Case "nvarchar" : Return If(c.Length < 0, -1L, CLng(c.Length))
            Case "varbinary" : Return CLng(c.Length)
            Case "bigint", "money", "float", "datetime" : Return 8L
            Case "smallint" : Return 2L
            Case "tinyint", "bit" : Return 1L
            Case "uniqueidentifier" : Return 16L
            Case "decimal" : Return 9L
            Case Else : Return 4L
        End Select
    End Function
End Class

#End Region
