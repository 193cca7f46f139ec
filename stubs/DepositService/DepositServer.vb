' Stand-in for the maker's deposit service in its SOAP form (alvozakioskservice.asmx), which the
' program reaches through the proxy 020_libLockdown/src/AlvoZaKioskService (KioskServiceWrapper,
' ServiceWrappers.GetAlvoZaKioskService) at the AlvoZaKioskServiceEndpoint option. It answers, over
' SOAP 1.1 on http://127.0.0.1:PORT/alvozakioskservice.asmx, the call 008's financial interface
' work makes to upload a vendor's phone time purchase (and its refunds and voids) to the trust
' fund, SaveRemoteTransactionsV2, and keeps each transaction as the elements the proxy sent: one
' sent again (the same TransactionGUID) is kept once, and a void must name a transaction kept here.
' The wrapped request's namespace is answered in kind. Tokens and credentials are not checked.

Public Class DepositServer
    Implements IDisposable

    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly _Listener As New Net.HttpListener
    Private ReadOnly _Transactions As New List(Of XElement)
    Public ReadOnly Url As String
    ''' <summary>Where each transaction kept is reported (the console of the started program).</summary>
    Public Log As TextWriter = TextWriter.Null

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        If Port = 0 Then
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
        End If
        _Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        _Listener.Start()
        Url = "http://127.0.0.1:" & Port & "/alvozakioskservice.asmx"
        Dim t As New Threading.Thread(AddressOf Listen)
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>The transactions kept, each as the RemoteTransV2 elements sent.</summary>
    Public Function Transactions() As List(Of XElement)
        SyncLock Me
            Return _Transactions.ToList
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _Listener.Close()
    End Sub

    Private Sub Listen()
        While _Listener.IsListening
            Dim Context As Net.HttpListenerContext
            Try
                Context = _Listener.GetContext()
            Catch ex As Exception
                Exit Sub
            End Try
            Dim Answer As XElement
            Dim Status As Integer = 200
            Try
                Dim Request As XDocument
                Using r As New StreamReader(Context.Request.InputStream)
                    Request = XDocument.Parse(r.ReadToEnd)
                End Using
                Dim Call1 As XElement = Request.Root.Elements.First(Function(e) e.Name.LocalName = "Body").Elements.First
                SyncLock Me
                    Answer = New XElement(Call1.Name.Namespace + (Call1.Name.LocalName & "Response"), Handle(Call1))
                End SyncLock
            Catch ex As Exception
                Status = 500
                Answer = New XElement(XName.Get("Fault", SoapNs), New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
            End Try
            Dim Envelope As New XElement(XName.Get("Envelope", SoapNs), New XAttribute(XNamespace.Xmlns + "soap", SoapNs), New XElement(XName.Get("Body", SoapNs), Answer))
            Dim Bytes As Byte() = New Text.UTF8Encoding(False).GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & Envelope.ToString(SaveOptions.DisableFormatting))
            Context.Response.StatusCode = Status
            Context.Response.ContentType = "text/xml; charset=utf-8"
            Context.Response.ContentLength64 = Bytes.Length
            Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
            Context.Response.Close()
        End While
    End Sub

    Private Shared Function Field(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Function Kept(ByVal TransactionGUID As String) As Boolean
        Return _Transactions.Any(Function(x) String.Equals(Field(x, "TransactionGUID"), TransactionGUID, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The result element of the call.</summary>
    Private Function Handle(ByVal Call1 As XElement) As XElement
        Dim Result As XName = Call1.Name.Namespace + (Call1.Name.LocalName & "Result")
        Select Case Call1.Name.LocalName
            Case "SaveRemoteTransactionsV2"
                ' All or none: a batch with a void of a transaction not kept here is refused whole.
                Dim Sent As List(Of XElement) = Call1.Elements.First(Function(e) e.Name.LocalName = "Transactions").Elements.ToList
                Dim Code As String = "Success"
                For Each t As XElement In Sent
                    Dim Reversed As String = Field(t, "ReversedTransactionGUID")
                    If Reversed <> "" AndAlso Guid.Parse(Reversed) <> Guid.Empty AndAlso Not Kept(Reversed) Then Code = "Failure"
                Next
                If Code = "Success" Then
                    For Each t As XElement In Sent.Where(Function(x) Not Kept(Field(x, "TransactionGUID")))
                        _Transactions.Add(t)
                        Log.WriteLine("Kept transaction " & Field(t, "TransactionGUID") & ": type " & Field(t, "Type") & ", " & Field(t, "Amount") & " cents, fee " &
                                      Field(t, "TFFee") & ", phone account " & Field(t, "PhoneAccount") & ", provider " & Field(t, "PhoneProviderID"))
                    Next
                End If
                Return New XElement(Result, New XElement(Call1.Name.Namespace + "ResultCode", Code))
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the deposit service stand-in.")
        End Select
    End Function

End Class
