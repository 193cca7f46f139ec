' Stand-in for SQL Server (stubs/SqlServer): TDS token stream writer and request reader
' (types and token layouts as the MS-TDS specification gives them, TDS 7.4).

''' <summary>An error that goes back to the client as an ERROR token.</summary>
Public Class SqlErrorException
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly Severity As Byte
    Public Sub New(number As Integer, message As String, Optional severity As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        Me.Severity = severity
    End Sub
End Class

''' <summary>A result column with its SQL Server type.</summary>
Public Class ColumnInfo
    Public Name As String
    ''' <summary>int, bigint, smallint, tinyint, bit, float, real, money, decimal, datetime, uniqueidentifier, nvarchar, varbinary</summary>
    Public SqlType As String
    ''' <summary>Characters for nvarchar, bytes for varbinary; -1 for MAX.</summary>
    Public Length As Integer = 4000
    Public Precision As Byte = 18
    Public Scale As Byte = 0
End Class

Public Class StatementResult
    Public Columns As List(Of ColumnInfo)
    Public Rows As New List(Of Object())
    Public RowCount As Integer = -1
    Public CurCmd As Integer = &HC1
End Class

Public Class TokenWriter
    Public Const DONE_MORE As Integer = 1
    Public Const DONE_ERROR As Integer = 2
    Public Const DONE_COUNT As Integer = &H10
    Public Const DONE_ATTN As Integer = &H20

    Private ReadOnly _Out As New MemoryStream()
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Function ToArray() As Byte()
        Return _Out.ToArray()
    End Function

    Public Sub Raw(b As Byte())
        _Out.Write(b, 0, b.Length)
    End Sub
    Private Sub B1(v As Integer)
        _Out.WriteByte(CByte(v And &HFF))
    End Sub
    Private Sub U16(v As Integer)
        B1(v) : B1(v >> 8)
    End Sub
    Private Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Private Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Private Sub BVarChar(s As String)
        B1(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Private Sub UsVarChar(s As String)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Function Measure(build As Action(Of TokenWriter)) As Byte()
        Dim t As New TokenWriter()
        build(t)
        Return t.ToArray()
    End Function

    Private Sub WithLength(token As Integer, body As Byte())
        B1(token) : U16(body.Length) : Raw(body)
    End Sub

    Public Sub EnvChangeString(type As Integer, newValue As String, oldValue As String)
        WithLength(&HE3, Measure(Sub(t)
                                     t.B1(type) : t.BVarChar(newValue) : t.BVarChar(oldValue)
                                 End Sub))
    End Sub

    Public Sub EnvChangeBytes(type As Integer, newValue As Byte(), oldValue As Byte())
        WithLength(&HE3, Measure(Sub(t)
                                     t.B1(type) : t.B1(newValue.Length) : t.Raw(newValue) : t.B1(oldValue.Length) : t.Raw(oldValue)
                                 End Sub))
    End Sub

    Public Sub EnvChangeCollation()
        EnvChangeBytes(7, Collation, New Byte() {})
    End Sub

    Public Sub LoginAck()
        WithLength(&HAD, Measure(Sub(t)
                                     ' The login acknowledgement is the same for every client,
                                     ' with one fixed TDS version and server version. SQL Server
                                     ' can instead answer an older client with that client's lower
                                     ' TDS version.
                                     t.B1(1) : t.Raw(New Byte() {&H74, 0, 0, 4}) : t.BVarChar("Microsoft SQL Server") : t.Raw(New Byte() {15, 0, 7, &HD0})
                                 End Sub))
    End Sub

    Public Sub ErrorToken(number As Integer, severity As Byte, message As String)
        WithLength(&HAA, Measure(Sub(t)
                                     ' Every ERROR token from this stub carries state 1, server
                                     ' name SqlServer, an empty procedure name and line number 1.
                                     ' SQL Server fills these from its own name and from the batch
                                     ' or procedure that failed.
                                     t.I32(number) : t.B1(1) : t.B1(severity) : t.UsVarChar(message) : t.BVarChar("SqlServer") : t.BVarChar("") : t.I32(1)
                                 End Sub))
    End Sub

    ''' <summary>curCmd tells the client what counted: &amp;HC1 select, &amp;HC3 insert, &amp;HC4 delete, &amp;HC5 update.</summary>
    Public Sub Done(status As Integer, count As Long, inProc As Boolean, Optional curCmd As Integer = &HC1)
        B1(If(inProc, &HFF, &HFD)) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Public Sub DoneProc(status As Integer)
        B1(&HFE) : U16(status) : U16(&HE0) : I64(0)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, type As ColumnInfo, value As Object)
        B1(&HAC) : U16(ordinal) : BVarChar(name) : B1(1)
        Dim t As New TokenWriter()
        t.ColMetadata(New List(Of ColumnInfo) From {New ColumnInfo With {.Name = name, .SqlType = type.SqlType, .Length = type.Length, .Precision = type.Precision, .Scale = type.Scale}})
        Dim meta As Byte() = t.ToArray()
        ' COLMETADATA minus its token, count and trailing column name: user type, flags, TYPE_INFO
        Dim nameBytes As Integer = 1 + name.Length * 2
        _Out.Write(meta, 3, meta.Length - 3 - nameBytes)
        WriteValue(type, SqlTypes.Shape(type, value))
    End Sub

    Public Sub ReturnStatus(value As Integer)
        B1(&H79) : I32(value)
    End Sub

    Public Sub ColMetadata(cols As List(Of ColumnInfo))
        B1(&H81) : U16(cols.Count)
        For Each c As ColumnInfo In cols
            I32(0) ' user type
            ' Every column is sent with user type 0 and the nullable flag, so NOT NULL columns are
            ' declared nullable too. SQL Server sets these flags from each column's definition.
            U16(&H9) ' nullable, updatable unknown
            Select Case c.SqlType
                Case "int" : B1(&H26) : B1(4)
                Case "bigint" : B1(&H26) : B1(8)
                Case "smallint" : B1(&H26) : B1(2)
                Case "tinyint" : B1(&H26) : B1(1)
                Case "bit" : B1(&H68) : B1(1)
                Case "float" : B1(&H6D) : B1(8)
                Case "real" : B1(&H6D) : B1(4)
                Case "money" : B1(&H6E) : B1(8)
                ' Decimal columns always declare the 17-byte length, whatever their precision, and
                ' WriteValue sends 17-byte values to match. SQL Server sends 5, 9, 13 or 17 bytes
                ' according to the precision.
                Case "decimal" : B1(&H6A) : B1(17) : B1(c.Precision) : B1(c.Scale)
                Case "datetime" : B1(&H6F) : B1(8)
                Case "uniqueidentifier" : B1(&H24) : B1(16)
                Case "varbinary"
                    B1(&HA5) : U16(If(c.Length < 0 OrElse c.Length > 8000, &HFFFF, c.Length))
                Case Else
                    ' Every character column gets the one fixed collation in Collation. SQL Server
                    ' sends each column's own collation.
                    B1(&HE7) : U16(If(c.Length < 0 OrElse c.Length > 4000, &HFFFF, c.Length * 2)) : Raw(Collation)
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of ColumnInfo), values As Object())
        B1(&HD1)
        For i As Integer = 0 To cols.Count - 1
            WriteValue(cols(i), values(i))
        Next
    End Sub

    Private Sub WriteValue(c As ColumnInfo, v As Object)
        Dim isNull As Boolean = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.SqlType
            Case "int", "bigint", "smallint", "tinyint"
                Dim size As Integer = If(c.SqlType = "int", 4, If(c.SqlType = "bigint", 8, If(c.SqlType = "smallint", 2, 1)))
                If isNull Then B1(0) : Return
                Dim n As Long = Convert.ToInt64(v)
                B1(size) : Raw(BitConverter.GetBytes(n).Take(size).ToArray())
            Case "bit"
                If isNull Then B1(0) : Return
                B1(1) : B1(If(Convert.ToBoolean(v), 1, 0))
            Case "float"
                If isNull Then B1(0) : Return
                B1(8) : Raw(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case "real"
                If isNull Then B1(0) : Return
                B1(4) : Raw(BitConverter.GetBytes(Convert.ToSingle(v)))
            Case "money"
                If isNull Then B1(0) : Return
                Dim m As Long = CLng(Decimal.Round(Convert.ToDecimal(v) * 10000D))
                B1(8) : I32(CInt(m >> 32)) : I32(BitConverter.ToInt32(BitConverter.GetBytes(m), 0))
            Case "decimal"
                If isNull Then B1(0) : Return
                Dim d As Decimal = Decimal.Round(Convert.ToDecimal(v), c.Scale)
                Dim scaled As Decimal = Decimal.Truncate(d * CDec(Math.Pow(10, c.Scale)))
                Dim bits As Integer() = Decimal.GetBits(Math.Abs(scaled))
                B1(17) : B1(If(scaled < 0, 0, 1))
                I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
            Case "datetime"
                If isNull Then B1(0) : Return
                Dim dt As DateTime = Convert.ToDateTime(v)
                Dim days As Integer = CInt((dt.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks As Long = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                B1(8) : I32(days) : I32(CInt(ticks))
            Case "uniqueidentifier"
                If isNull Then B1(0) : Return
                Dim g As Guid = If(TypeOf v Is Guid, DirectCast(v, Guid), New Guid(v.ToString()))
                B1(16) : Raw(g.ToByteArray())
            Case "varbinary"
                Dim b As Byte() = If(isNull, Nothing, If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(v.ToString())))
                If c.Length < 0 OrElse c.Length > 8000 Then
                    Plp(b)
                ElseIf b Is Nothing Then
                    U16(&HFFFF)
                Else
                    U16(b.Length) : Raw(b)
                End If
            Case Else
                Dim b As Byte() = If(isNull, Nothing, Encoding.Unicode.GetBytes(AsText(v)))
                If c.Length < 0 OrElse c.Length > 4000 Then
                    Plp(b)
                ElseIf b Is Nothing Then
                    U16(&HFFFF)
                Else
                    U16(b.Length) : Raw(b)
                End If
        End Select
    End Sub

    Private Shared Function AsText(v As Object) As String
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss.fff")
        If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), "1", "0")
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub Plp(b As Byte())
        If b Is Nothing Then
            I64(-1) : Return
        End If
        I64(b.Length)
        If b.Length > 0 Then I32(b.Length) : Raw(b)
        I32(0)
    End Sub
End Class

''' <summary>Reads request bodies: RPC parameters with their TYPE_INFO and values.</summary>
Public Class TdsReader
    Private ReadOnly _B As Byte()
    Public Position As Integer
    ''' <summary>The declared type of the value TypedValue read last.</summary>
    Public LastType As ColumnInfo

    Public Sub New(b As Byte(), pos As Integer)
        _B = b
        Position = pos
    End Sub

    Public Function Peek() As Byte
        Return _B(Position)
    End Function
    Public Function Byte1() As Integer
        Position += 1
        Return _B(Position - 1)
    End Function
    Public Function UInt16() As Integer
        Position += 2
        Return BitConverter.ToUInt16(_B, Position - 2)
    End Function
    Public Function Int32() As Integer
        Position += 4
        Return BitConverter.ToInt32(_B, Position - 4)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(_B, Position, r, 0, n)
        Position += n
        Return r
    End Function
    Public Function Unicode(chars As Integer) As String
        Dim s As String = Encoding.Unicode.GetString(_B, Position, chars * 2)
        Position += chars * 2
        Return s
    End Function

    Private Function LittleEndian(b As Byte()) As Long
        Dim v As Long = 0
        For i As Integer = b.Length - 1 To 0 Step -1
            v = (v << 8) Or b(i)
        Next
        Return v
    End Function

    Private Function ReadPlp() As Byte()
        Dim total As Long = BitConverter.ToInt64(_B, Position)
        Position += 8
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n As Integer = Int32()
            If n = 0 Then Exit Do
            ms.Write(_B, Position, n)
            Position += n
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>Reads TYPE_INFO then the value; returns a .NET value or DBNull.</summary>
    Public Function TypedValue() As Object
        Dim start As Integer = Position
        Dim type As Integer = Byte1()
        Dim maxLen As Integer = If(Position < _B.Length, _B(Position), 0)
        Select Case type
            Case &H30 : LastType = New ColumnInfo With {.SqlType = "tinyint"}
            Case &H34 : LastType = New ColumnInfo With {.SqlType = "smallint"}
            Case &H38 : LastType = New ColumnInfo With {.SqlType = "int"}
            Case &H7F : LastType = New ColumnInfo With {.SqlType = "bigint"}
            Case &H26 : LastType = New ColumnInfo With {.SqlType = If(maxLen = 1, "tinyint", If(maxLen = 2, "smallint", If(maxLen = 8, "bigint", "int")))}
            Case &H32, &H68 : LastType = New ColumnInfo With {.SqlType = "bit"}
            Case &H3E, &H3B, &H6D : LastType = New ColumnInfo With {.SqlType = "float"}
            Case &H3C, &H6E : LastType = New ColumnInfo With {.SqlType = "money"}
            ' TypedValue records date, datetime2 and datetimeoffset parameters as datetime, and
            ' time parameters fall to nvarchar, so LastType loses their precision and offset. SQL
            ' Server keeps each declared type.
            Case &H3D, &H6F, &H28, &H2A, &H2B : LastType = New ColumnInfo With {.SqlType = "datetime"}
            Case &H24 : LastType = New ColumnInfo With {.SqlType = "uniqueidentifier"}
            Case &H6A, &H6C : LastType = New ColumnInfo With {.SqlType = "decimal", .Precision = _B(Position + 1), .Scale = _B(Position + 2)}
            Case &HA5, &HAD, &H22 : LastType = New ColumnInfo With {.SqlType = "varbinary", .Length = -1}
            Case Else : LastType = New ColumnInfo With {.SqlType = "nvarchar", .Length = -1}
        End Select
        Return ReadValue(type)
    End Function

    Private Function ReadValue(type As Integer) As Object
        Select Case type
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CLng(Byte1())
            Case &H32 : Return Byte1() <> 0
            Case &H34 : Return CLng(BitConverter.ToInt16(Bytes(2), 0))
            Case &H38 : Return CLng(Int32())
            Case &H7F : Return BitConverter.ToInt64(Bytes(8), 0)
            Case &H3E : Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
            Case &H3D : Return ToDateTime(Bytes(8))
            Case &H3C : Return ToMoney(Bytes(8))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                Byte1() ' max length
                Dim len As Integer = Byte1()
                If len = 0 Then Return DBNull.Value
                Dim b As Byte() = Bytes(len)
                Select Case type
                    Case &H26
                        If len = 1 Then Return CLng(b(0))
                        Return LittleEndian(b) << (64 - len * 8) >> (64 - len * 8)
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6E
                        If len = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                        Return ToMoney(b)
                    Case &H6F
                        If len = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return ToDateTime(b)
                    Case Else : Return New Guid(b)
                End Select
            Case &H6A, &H6C
                Byte1() : Byte1()
                Dim scale As Integer = Byte1()
                Dim len As Integer = Byte1()
                If len = 0 Then Return DBNull.Value
                Dim b As Byte() = Bytes(len)
                Dim parts(3) As Integer
                For i As Integer = 0 To Math.Min(3, (len - 1) \ 4) - 1
                    parts(i) = BitConverter.ToInt32(b, 1 + i * 4)
                Next
                Return New Decimal(parts(0), parts(1), parts(2), b(0) = 0, CByte(scale))
            Case &H28
                Dim len As Integer = Byte1()
                If len = 0 Then Return DBNull.Value
                Return New DateTime(1, 1, 1).AddDays(LittleEndian(Bytes(3)))
            Case &H29, &H2A, &H2B
                Dim scale As Integer = Byte1()
                Dim len As Integer = Byte1()
                If len = 0 Then Return DBNull.Value
                Dim timeLen As Integer = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim time As Long = LittleEndian(Bytes(timeLen))
                Dim t As TimeSpan = TimeSpan.FromTicks(CLng(time * Math.Pow(10, 7 - scale)))
                If type = &H29 Then Return t
                Dim d As DateTime = New DateTime(1, 1, 1).AddDays(LittleEndian(Bytes(3))).Add(t)
                If type = &H2B Then
                    Dim offset As Integer = BitConverter.ToInt16(Bytes(2), 0)
                    ' A datetimeoffset parameter comes back as a plain DateTime moved by the
                    ' offset, with the offset itself dropped. SQL Server keeps the offset with the
                    ' value.
                    Return d.AddMinutes(offset)
                End If
                Return d
            Case &HA5, &HA7, &HAD, &HAF, &HE7, &HEF
                Dim max As Integer = UInt16()
                ' The five collation bytes skipped here are ignored, so varchar and text
                ' parameters are always decoded with code page 1252, whatever collation the client
                ' sent. SQL Server decodes them by the collation sent.
                If type = &HA7 OrElse type = &HAF OrElse type = &HE7 OrElse type = &HEF Then Bytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = ReadPlp()
                Else
                    Dim len As Integer = UInt16()
                    b = If(len = &HFFFF, Nothing, Bytes(len))
                End If
                If b Is Nothing Then Return DBNull.Value
                If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(b)
                If type = &HA7 OrElse type = &HAF Then Return Ansi.GetString(b)
                Return b
            Case &H22, &H23, &H63
                Int32()
                If type <> &H22 Then Bytes(5)
                Dim len As Integer = Int32()
                If len = -1 Then Return DBNull.Value
                Dim b As Byte() = Bytes(len)
                If type = &H63 Then Return Encoding.Unicode.GetString(b)
                If type = &H23 Then Return Ansi.GetString(b)
                Return b
            Case &HF1
                If Byte1() <> 0 Then Throw New SqlErrorException(8000, "XML schema collections are not supported")
                Dim b As Byte() = ReadPlp()
                If b Is Nothing Then Return DBNull.Value
                Return Encoding.Unicode.GetString(b)
            Case Else
                ' Types that SQL Server accepts as RPC parameters, such as sql_variant and
                ' table-valued parameters, end here in this error.
                Throw New SqlErrorException(8000, "Unsupported parameter type 0x" & type.ToString("X2"))
        End Select
    End Function

    ''' <summary>VARCHAR and TEXT parameters come in the code page of the server collation (1252).</summary>
    Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

    Private Shared Function ToDateTime(b As Byte()) As DateTime
        Dim days As Integer = BitConverter.ToInt32(b, 0)
        Dim ticks As UInteger = BitConverter.ToUInt32(b, 4)
        Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
    End Function

    Private Shared Function ToMoney(b As Byte()) As Decimal
        Dim hi As Long = BitConverter.ToInt32(b, 0)
        Dim lo As Long = BitConverter.ToUInt32(b, 4)
        Return ((hi << 32) Or lo) / 10000D
    End Function
End Class
