Imports System.Xml.Linq
Imports libDebitCards

''' <summary>
''' The library's calls go to the service at DebitCardURL, the endpoint the program sets at start
''' from its DebitCardEndpoint option. A small SOAP answerer on this machine stands in for the
''' service here.
''' </summary>
Public Class ModGeneralTests

    Private Shared Function FreePort() As Integer
        Dim Probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
    End Function

    ''' <summary>
    ''' The release report and the card-hash repair read the last four digits of each card GUID;
    ''' a GUID the service does not know is left out, which hides its report row.
    ''' </summary>
    <Fact>
    Public Sub GetLast4DigitCardNumbers_AsksTheConfiguredServiceAndKeysTheAnswerByGUID()
        Dim Known As New Dictionary(Of String, String) From {{"6f1c2d3e-aaaa-4bbb-8ccc-000000000001", "4321"}}
        Dim Port As Integer = FreePort()
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Dim Requested As New List(Of String)
        Dim Answerer As Threading.Tasks.Task = Threading.Tasks.Task.Run(
            Sub()
                Dim Context As HttpListenerContext = Listener.GetContext()
                Dim Request As XDocument
                Using Reader As New StreamReader(Context.Request.InputStream)
                    Request = XDocument.Parse(Reader.ReadToEnd())
                End Using
                Dim Ns As XNamespace = "https://secure.alvoza.com/SecureService/DebitCards"
                Dim Cards As New XElement(Ns + "GetLast4DigitCardNumbersResult")
                For Each GuidElement As XElement In Request.Descendants(Ns + "GUID")
                    Requested.Add(GuidElement.Value)
                    If Known.ContainsKey(GuidElement.Value) Then
                        Cards.Add(New XElement(Ns + "clWSDebitReleaseLoader", New XElement(Ns + "CardNumber", Known(GuidElement.Value)), New XElement(Ns + "GUID", GuidElement.Value)))
                    End If
                Next
                Dim Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
                Dim Answer As New XDocument(New XElement(Soap + "Envelope", New XElement(Soap + "Body", New XElement(Ns + "GetLast4DigitCardNumbersResponse", Cards))))
                Dim Body() As Byte = Text.Encoding.UTF8.GetBytes(Answer.ToString())
                Context.Response.ContentType = "text/xml; charset=utf-8"
                Context.Response.OutputStream.Write(Body, 0, Body.Length)
                Context.Response.Close()
            End Sub)
        Try
            ModGeneral.DebitCardURL = "http://127.0.0.1:" & Port & "/DebitCards.asmx"
            Dim GUIDs As New ArrayList From {"6f1c2d3e-aaaa-4bbb-8ccc-000000000001", "6f1c2d3e-aaaa-4bbb-8ccc-000000000002"}

            Dim Numbers As Hashtable = ModGeneral.GetLast4DigitCardNumbers("DC1", GUIDs, New SecureDebitCards.AccessTokenAnswerComponents)

            Assert.True(Answerer.Wait(10000))
            Assert.Equal(GUIDs.Cast(Of String), Requested)
            Assert.Equal("4321", Numbers("6f1c2d3e-aaaa-4bbb-8ccc-000000000001"))
            Assert.False(Numbers.ContainsKey("6f1c2d3e-aaaa-4bbb-8ccc-000000000002"))
        Finally
            Listener.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The daily reconcile skips its run, leaving the reconcile date, when the ACH lookup gives
    ''' "ERROR"; an unreachable service must give exactly that.
    ''' </summary>
    <Fact>
    Public Sub GetReconcileACHs_GivesErrorWhenTheServiceCannotBeReached()
        ModGeneral.DebitCardURL = "http://127.0.0.1:" & FreePort() & "/DebitCards.asmx"

        Dim Days As String = ModGeneral.GetReconcileACHs("SC1", #1/2/2024#, #1/2/2024#, "ANI", "AG", "CL", New SecureDebitCards.AccessTokenAnswerComponents)

        Assert.Equal("ERROR", Days)
    End Sub

End Class
