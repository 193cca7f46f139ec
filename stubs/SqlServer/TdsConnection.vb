' Stand-in for SQL Server (stubs/SqlServer): one client's TDS conversation, written from the
' MS-TDS specification: PRELOGIN, LOGIN7, SQL batches, RPC (sp_executesql and stored procedure
' names) and transaction manager requests. Encryption is not supported.
Imports System.Net.Sockets

Public Class TdsConnection
    Private Const PKT_SQLBATCH As Byte = 1
    Private Const PKT_RPC As Byte = 3
    Private Const PKT_REPLY As Byte = 4
    Private Const PKT_ATTENTION As Byte = 6
    Private Const PKT_TRANSMGR As Byte = 14
    Private Const PKT_LOGIN7 As Byte = 16
    Private Const PKT_PRELOGIN As Byte = 18

    Private ReadOnly _Stream As Stream
    Private ReadOnly _Session As Session
    Private _PacketSize As Integer = 4096

    Public Sub New(s As Stream, session As Session)
        _Stream = s
        _Session = session
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim msg As Byte() = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim w As New TokenWriter()
                Select Case type
                    Case PKT_PRELOGIN : WritePreLogin(w)
                    Case PKT_LOGIN7 : Login(msg, w)
                    Case PKT_SQLBATCH : Batch(msg, w)
                    Case PKT_RPC : Rpc(msg, w)
                    Case PKT_TRANSMGR : TransactionRequest(msg, w)
                    Case PKT_ATTENTION : w.Done(TokenWriter.DONE_ATTN, 0, False)
                    Case Else
                        w.ErrorToken(40000, 16, "Unsupported TDS packet type " & type)
                        w.Done(TokenWriter.DONE_ERROR, 0, False)
                End Select
                SendMessage(w.ToArray())
            Loop
        Finally
            _Session.Close()
        End Try
    End Sub

#Region "Packets"

    Private Function ReadExact(buf As Byte(), count As Integer) As Boolean
        Dim off As Integer = 0
        While off < count
            Dim n As Integer = _Stream.Read(buf, off, count - off)
            If n <= 0 Then Return False
            off += n
        End While
        Return True
    End Function

    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream()
        Dim header(7) As Byte
        Dim first As Boolean = True
        Do
            If Not ReadExact(header, 8) Then Return Nothing
            type = header(0)
            ' A pooled connection handed out again asks for its session to be reset (status 0x08,
            ' or 0x10 to keep the transaction).
            If first AndAlso (header(1) And &H18) <> 0 Then _Session.Reset((header(1) And &H10) = 0)
            first = False
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            Dim body(length - 9) As Byte
            If length > 8 AndAlso Not ReadExact(body, length - 8) Then Return Nothing
            ms.Write(body, 0, length - 8)
            If (header(1) And 1) = 1 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub SendMessage(data As Byte())
        Dim off As Integer = 0
        Dim packetId As Byte = 1
        Dim max As Integer = _PacketSize - 8
        Do
            Dim n As Integer = Math.Min(max, data.Length - off)
            Dim last As Boolean = off + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = PKT_REPLY
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            ' Bytes 4 and 5 of the header, the SPID, stay zero, unlike SQL Server, which writes
            ' the session id there.
            pkt(6) = packetId
            Buffer.BlockCopy(data, off, pkt, 8, n)
            _Stream.Write(pkt, 0, pkt.Length)
            packetId = CByte((packetId + 1) And &HFF)
            off += n
            If last Then Exit Do
        Loop
        _Stream.Flush()
    End Sub

#End Region

#Region "Login"

    Private Sub WritePreLogin(w As TokenWriter)
        ' Options: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS, then the terminator.
        Dim opts As Byte()() = {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim tokens As Byte() = {0, 1, 2, 3, 4}
        Dim offset As Integer = tokens.Length * 5 + 1
        Dim table As New MemoryStream(), data As New MemoryStream()
        For i As Integer = 0 To tokens.Length - 1
            table.WriteByte(tokens(i))
            table.WriteByte(CByte(offset >> 8)) : table.WriteByte(CByte(offset And &HFF))
            table.WriteByte(0) : table.WriteByte(CByte(opts(i).Length))
            data.Write(opts(i), 0, opts(i).Length)
            offset += opts(i).Length
        Next
        table.WriteByte(&HFF)
        w.Raw(table.ToArray())
        w.Raw(data.ToArray())
    End Sub

    Private Shared Function LoginString(msg As Byte(), pos As Integer) As String
        Dim off As Integer = BitConverter.ToUInt16(msg, pos)
        Dim len As Integer = BitConverter.ToUInt16(msg, pos + 2)
        If len = 0 OrElse off + len * 2 > msg.Length Then Return String.Empty
        Return Encoding.Unicode.GetString(msg, off, len * 2)
    End Function

    ''' <summary>
    ''' The password in the LOGIN7 record is never read, so a login succeeds whenever the database
    ''' opens, unlike SQL Server, which checks the credentials.
    ''' </summary>
    Private Sub Login(msg As Byte(), w As TokenWriter)
        Dim requested As Integer = BitConverter.ToInt32(msg, 8)
        If requested >= 512 AndAlso requested <= 32767 Then _PacketSize = requested
        Dim database As String = LoginString(msg, 68)
        _Session.User = LoginString(msg, 40)
        If database.Length = 0 Then database = "master"
        Try
            _Session.UseDatabase(database)
        Catch ex As SqlErrorException
            w.ErrorToken(ex.Number, 14, ex.Message)
            w.Done(TokenWriter.DONE_ERROR, 0, False)
            Return
        End Try
        w.EnvChangeString(1, _Session.DatabaseName, "master")
        w.EnvChangeCollation()
        w.EnvChangeString(4, _PacketSize.ToString(), _PacketSize.ToString())
        w.LoginAck()
        w.Done(0, 0, False)
    End Sub

#End Region

#Region "Requests"

    ''' <summary>Skips ALL_HEADERS at the start of batch, RPC and transaction requests.</summary>
    Private Shared Function SkipHeaders(msg As Byte()) As Integer
        If msg.Length < 4 Then Return 0
        Dim total As Integer = BitConverter.ToInt32(msg, 0)
        If total >= 4 AndAlso total <= msg.Length Then Return total
        Return 0
    End Function

    Private Sub Batch(msg As Byte(), w As TokenWriter)
        Dim pos As Integer = SkipHeaders(msg)
        Dim sql As String = Encoding.Unicode.GetString(msg, pos, msg.Length - pos)
        Run(w, sql, Nothing, False)
    End Sub

    Private Class OutputParameter
        Public Ordinal As Integer
        Public Name As String
        Public Type As ColumnInfo
    End Class

    Private Sub Run(w As TokenWriter, sql As String, parameters As Dictionary(Of String, Object), inProc As Boolean, Optional outputs As List(Of OutputParameter) = Nothing)
        Dim results As New List(Of StatementResult)
        Dim failure As SqlErrorException = Nothing
        Try
            _Session.Execute(sql, parameters, results)
        Catch ex As SqlErrorException
            failure = ex
        Catch ex As Exception
            If Environment.GetEnvironmentVariable("SQLSERVER_TRACE") = "1" Then Console.Error.WriteLine(ex.ToString())
            failure = New SqlErrorException(50000, ex.Message)
        End Try
        If failure IsNot Nothing AndAlso failure.Number = 1205 Then EndVictim(w)
        WriteResults(w, results, failure, inProc, outputs)
    End Sub

    ''' <summary>A deadlock victim's transaction is rolled back, and the client is told it ended.</summary>
    Private Sub EndVictim(w As TokenWriter)
        Dim old As Byte() = _Session.TransactionDescriptor
        If _Session.RollbackVictim() Then w.EnvChangeBytes(10, New Byte() {}, old)
    End Sub

    Private Sub WriteResults(w As TokenWriter, results As List(Of StatementResult), failure As SqlErrorException, inProc As Boolean, outputs As List(Of OutputParameter))
        For Each r As StatementResult In results
            If r.Columns IsNot Nothing Then
                w.ColMetadata(r.Columns)
                For Each row As Object() In r.Rows
                    w.Row(r.Columns, row)
                Next
                w.Done(TokenWriter.DONE_MORE Or TokenWriter.DONE_COUNT, r.Rows.Count, inProc, &HC1)
            ElseIf r.RowCount >= 0 Then
                w.Done(TokenWriter.DONE_MORE Or TokenWriter.DONE_COUNT, r.RowCount, inProc, r.CurCmd)
            End If
        Next
        If failure IsNot Nothing Then
            w.ErrorToken(failure.Number, failure.Severity, failure.Message)
        End If
        If inProc Then
            w.ReturnStatus(If(failure Is Nothing, 0, -6))
            If outputs IsNot Nothing AndAlso failure Is Nothing Then
                For Each o As OutputParameter In outputs
                    w.ReturnValue(o.Ordinal, o.Name, o.Type, _Session.Variable(o.Name))
                Next
            End If
            w.DoneProc(If(failure Is Nothing, 0, TokenWriter.DONE_ERROR))
        Else
            w.Done(If(failure Is Nothing, 0, TokenWriter.DONE_ERROR), 0, False)
        End If
    End Sub

    Private Sub Rpc(msg As Byte(), w As TokenWriter)
        Dim r As New TdsReader(msg, SkipHeaders(msg))
        Dim nameLen As Integer = r.UInt16()
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim procId As Integer = r.UInt16()
            ' Only procedure id 10 is recognized; any other id becomes a name such as #11 and is
            ' then run as an EXEC statement, unlike SQL Server, which runs its built-in procedure
            ' with that id.
            procName = If(procId = 10, "sp_executesql", "#" & procId)
        Else
            procName = r.Unicode(nameLen)
        End If
        r.UInt16() ' option flags
        Dim values As New List(Of KeyValuePair(Of String, Object))
        Dim outputs As New List(Of OutputParameter)
        While r.Position < msg.Length
            Dim b As Byte = r.Peek()
            If b = &HFF OrElse b = &HFE OrElse b = &H80 Then Exit While
            Dim pname As String = r.Unicode(r.Byte1())
            Dim status As Integer = r.Byte1()
            values.Add(New KeyValuePair(Of String, Object)(pname, r.TypedValue()))
            If (status And 1) = 1 Then outputs.Add(New OutputParameter With {.Ordinal = values.Count - 1, .Name = pname, .Type = r.LastType})
        End While
        If procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim sql As String = If(values.Count > 0, CStr(values(0).Value), "")
            Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 2 To values.Count - 1
                parameters(values(i).Key) = values(i).Value
            Next
            Run(w, sql, parameters, True, outputs)
        Else
            ' A stored procedure by name: run it as an EXEC statement with its parameters.
            Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Dim sb As New StringBuilder("EXEC " & procName)
            For i As Integer = 0 To values.Count - 1
                Dim key As String = values(i).Key
                If key.Length = 0 Then key = "@p" & i
                parameters(key) = values(i).Value
                sb.Append(If(i = 0, " ", ", ")).Append(key).Append(" = ").Append(key)
            Next
            Run(w, sb.ToString(), parameters, True, outputs)
        End If
    End Sub

    ''' <summary>A savepoint name; its length byte counts bytes or characters, whichever fits the rest of the request.</summary>
    Private Shared Function TransactionName(r As TdsReader, length As Integer) As String
        If r.Position >= length Then Return ""
        Dim n As Integer = r.Byte1()
        Dim rest As Integer = length - r.Position
        Return r.Unicode(If(n * 2 <= rest AndAlso n <> rest, n, n \ 2))
    End Function

    Private Sub TransactionRequest(msg As Byte(), w As TokenWriter)
        Dim r As New TdsReader(msg, SkipHeaders(msg))
        Dim request As Integer = r.UInt16()
        Try
            Select Case request
                Case 5 ' begin
                    _Session.BeginTransaction()
                    w.EnvChangeBytes(8, _Session.TransactionDescriptor, New Byte() {})
                Case 7 ' commit
                    Dim old As Byte() = _Session.TransactionDescriptor
                    _Session.CommitTransaction()
                    w.EnvChangeBytes(9, New Byte() {}, old)
                Case 8 ' rollback, maybe to a savepoint
                    Dim name As String = TransactionName(r, msg.Length)
                    Dim old As Byte() = _Session.TransactionDescriptor
                    If name.Length > 0 Then
                        _Session.RollbackTo(name)
                    Else
                        _Session.RollbackTransaction()
                        w.EnvChangeBytes(10, New Byte() {}, old)
                    End If
                Case 9 ' save
                    _Session.SavePoint(TransactionName(r, msg.Length))
                Case Else
                    Throw New SqlErrorException(40000, "Unsupported transaction request " & request)
            End Select
            w.Done(0, 0, False)
        Catch ex As SqlErrorException
            If ex.Number = 1205 Then EndVictim(w)
            w.ErrorToken(ex.Number, ex.Severity, ex.Message)
            w.Done(TokenWriter.DONE_ERROR, 0, False)
        Catch ex As Exception
            w.ErrorToken(50000, 16, ex.Message)
            w.Done(TokenWriter.DONE_ERROR, 0, False)
        End Try
    End Sub

#End Region

End Class
