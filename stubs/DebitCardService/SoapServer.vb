' The SOAP 1.1 transport the web service stand-ins share (DebitCardServer, DepositServer,
' TrustFundServer, VisitationLogServer, CreditCardServer; their projects compile this file from here): an HTTP
' listener on http://127.0.0.1:PORT/ that reads each request's envelope, hands the call in its Body
' to the stand-in's Handle under a lock on the stand-in, and answers the result in the call's
' Response element (the call's namespace answered in kind), or a SOAP fault with status 500.

Public MustInherit Class SoapServer
    Implements IDisposable

    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly _Listener As New Net.HttpListener
    Public ReadOnly Url As String

    ''' <summary>Port 0 takes a free port; Path is the service's (/DebitCards.asmx).</summary>
    Protected Sub New(ByVal Port As Integer, ByVal Path As String)
        If Port = 0 Then
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
        End If
        _Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        _Listener.Start()
        Url = "http://127.0.0.1:" & Port & Path
        Dim t As New Threading.Thread(AddressOf Listen)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Listener.Close()
    End Sub

    ''' <summary>The content of the call's Response element (its Result element).</summary>
    Protected MustOverride Function Handle(ByVal Call1 As XElement) As Object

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

End Class
