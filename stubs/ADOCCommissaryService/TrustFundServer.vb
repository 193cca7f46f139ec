' Stand-in for the ADOC trust fund web service (ITF_Interface.asmx), which the program reaches
' through the proxy 020_libLockdown/src/FenlaVex_ITF_Interface at the ADOCCommissaryServiceEndpoint
' option (Residents › ADOC Import, 020's FenlaVexWebInterface). It answers, over SOAP 1.1 on
' http://127.0.0.1:PORT/itf/ITF_Interface.asmx, the call the import makes for each active
' resident, GetBalance(AIS, Org), from the trust fund accounts it holds in memory (each a
' facility's code, a resident's AIS number and a balance, given at its start): the balance in
' dollars, or a message saying that the facility holds no account of that number. The wrapped
' request's namespace is answered in kind.

Public Class TrustFundServer
    Implements IDisposable

    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly _Listener As New Net.HttpListener
    Private ReadOnly _Balances As New Dictionary(Of String, Decimal)
    Public ReadOnly Url As String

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
        Url = "http://127.0.0.1:" & Port & "/itf/ITF_Interface.asmx"
        Dim t As New Threading.Thread(AddressOf Listen)
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>The trust fund account of the resident of the AIS number at the facility of the code, with its balance in dollars.</summary>
    Public Sub Account(ByVal Org As String, ByVal AIS As String, ByVal Balance As Decimal)
        SyncLock Me
            _Balances(Key(Org, AIS)) = Balance
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Listener.Close()
    End Sub

    Private Shared Function Key(ByVal Org As String, ByVal AIS As String) As String
        Return Org.Trim.ToUpperInvariant & "|" & AIS.Trim.ToUpperInvariant
    End Function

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

    Private Shared Function Arg(ByVal Call1 As XElement, ByVal Name As String) As String
        Dim e As XElement = Call1.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>The result element of the call.</summary>
    Private Function Handle(ByVal Call1 As XElement) As XElement
        Dim Result As XName = Call1.Name.Namespace + (Call1.Name.LocalName & "Result")
        Select Case Call1.Name.LocalName
            Case "GetBalance"
                Dim Balance As Decimal
                If _Balances.TryGetValue(Key(Arg(Call1, "Org"), Arg(Call1, "AIS")), Balance) Then
                    Return New XElement(Result, Balance.ToString("0.00", Globalization.CultureInfo.InvariantCulture))
                End If
                Return New XElement(Result, "No trust fund account " & Arg(Call1, "AIS") & " at " & Arg(Call1, "Org") & ".")
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the ADOC trust fund service stand-in.")
        End Select
    End Function

End Class
