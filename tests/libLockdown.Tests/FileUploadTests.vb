' Checks the service's file upload against a local SOAP answerer, and checks that a queued export
' whose upload fails stays pending. In the first test, a background task answers exactly one
' request and stores its parsed body in Request, which the test thread reads only after waiting
' for that task. The finally blocks stop the listener and delete the temporary file whether or not
' an assertion fails.
Imports System.Net
Imports System.Xml.Linq

''' <summary>
''' The service's upload of a waiting file to the file transfer web service (LOFTS), as its transfer
''' timer runs it through TransferThreadWrapper: the file goes to the endpoint given, for the site
''' given, and the service's answer comes back through UploadComplete. A small SOAP answerer on this
''' machine stands in for the web service.
''' </summary>
Public Class FileUploadTests

    <Fact>
    Public Sub AFileUploadSendsTheFileForItsSiteAndReportsTheServiceAnswer()
        ' Binding to port 0 lets the system choose a free port; the probe is stopped so that
        ' HttpListener can take that port.
        Dim Probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Dim Request As XDocument = Nothing
        Dim Answerer As Threading.Tasks.Task = Threading.Tasks.Task.Run(
            Sub()
                ' GetContext blocks until the upload arrives, so the task ends after serving one
                ' request.
                Dim Context As HttpListenerContext = Listener.GetContext()
                Using Reader As New StreamReader(Context.Request.InputStream)
                    Request = XDocument.Parse(Reader.ReadToEnd())
                End Using
                ' The canned answer is a failure with the message "Site is closed", which the last
                ' assertion expects to arrive through UploadComplete as Success False with
                ' GenericError.
                Dim Answer As Byte() = System.Text.Encoding.UTF8.GetBytes(
                    "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                    "<UploadFileResponse xmlns=""http://tempuri.org/""><UploadFileResult><Acknowledge>Failure</Acknowledge><Message>Site is closed</Message></UploadFileResult></UploadFileResponse>" &
                    "</soap:Body></soap:Envelope>")
                Context.Response.ContentType = "text/xml; charset=utf-8"
                Context.Response.OutputStream.Write(Answer, 0, Answer.Length)
                Context.Response.Close()
            End Sub)

        Dim FileName As String = Path.Combine(Path.GetTempPath(), "upload-" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(FileName, "ROSTER")
        Dim Results As New List(Of Object())
        Try
            Dim Transfer As New TransferThreadWrapper
            ' Each UploadComplete call is stored as an Object array, so Results.Single later
            ' proves the event fired exactly once.
            AddHandler Transfer.UploadComplete, Sub(Success, Message, TransferID, Result) Results.Add({Success, Message, TransferID, Result})
            Transfer.PrepFileUpload("0", "", "", "", False, "WH1", "WHPASS", "SITEPASS", "SITE7", FileName,
                                    "http://127.0.0.1:" & Port & "/FileTransferMgmtWS.asmx", WebServices.FileTransferType.UploadFromSite, 42)
            Transfer.FileUpload(Nothing)
            ' Waiting up to ten seconds makes sure Request is set before it is read below; a
            ' timeout fails the test.
            Assert.True(Answerer.Wait(10000))
        Finally
            Listener.Stop()
            File.Delete(FileName)
        End Try

        Dim Ns As XNamespace = "http://tempuri.org/"
        ' Single fails if the envelope holds zero or several request elements.
        Dim Sent As XElement = Request.Descendants(Ns + "request").Single
        Assert.Equal({"WH1", "SITE7", "SITEPASS", Path.GetFileName(FileName), "FromSite"},
                     {Sent.Element(Ns + "WarehouseCode").Value, Sent.Element(Ns + "SiteCode").Value, Sent.Element(Ns + "SitePassword").Value, Sent.Element(Ns + "Filename").Value, Sent.Element(Ns + "DestFolder").Value})
        ' Content carries the file bytes as base64, so decoding it gives back the text written
        ' above.
        Assert.Equal("ROSTER", System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(Sent.Element(Ns + "Content").Value)))
        ' The 42 passed to PrepFileUpload comes back as the TransferID; CObj makes the expected
        ' array Object() to match the stored row.
        Assert.Equal({CObj(False), "Site is closed", 42, WebServices.TransferReturn.GenericError}, Results.Single)
    End Sub

    <Fact>
    Public Sub AQueuedExportWhoseUploadFailsStaysPendingForTheNextRun()
        Using Fixture As New SiteDatabaseFixture
            OpenSite.Open(Fixture)
            Dim FileName As String = Path.Combine(Path.GetTempPath(), "ach-" & Guid.NewGuid().ToString("N") & ".txt")
            ' No site code to send the file for, so queuing the upload fails.
            Dim Ach As New PEAchExport With {.FileName = FileName, .FileUpload = True, .LoftsCode = ""}
            Ach.SaveExport()
            Try
                Dim Pending As New PendingExportList
                Pending.DBFind(PendingExportList.DBFindEnum.NotExported, Nothing)
                Assert.False(Pending.Item(0).DoExport(Nothing))

                ' The second search, run after the failed DoExport, still finds the export, so it
                ' stays pending.
                Pending.DBFind(True, PendingExportList.DBFindEnum.NotExported, Nothing)
                Assert.Equal(1, Pending.Count)
            Finally
                File.Delete(FileName)
            End Try
        End Using
    End Sub

End Class
