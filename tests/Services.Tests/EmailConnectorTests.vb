''' <summary>
''' The e-mail/phone connector (005) as it serves the request repeater: a ServerConnection logs in to
''' the site database as the service user and answers the requests RequestFiller fills.
''' </summary>
Public Class EmailConnectorTests
    Implements IClassFixture(Of ServiceSiteFixture)

    Private ReadOnly _Fixture As ServiceSiteFixture

    Public Sub New(ByVal Fixture As ServiceSiteFixture)
        _Fixture = Fixture
    End Sub

    ''' <summary>
    ''' A ServerConnection, started as RemoteConnector starts one per repeater address, logs in,
    ''' registers its site with the repeater (INFO line) and answers a repeater's request.
    ''' </summary>
    <Fact>
    Public Sub ARepeatersBalanceRequestIsAnsweredOverTheServerConnection()
        _Fixture.LogIn()
        OpenSite.OpenEntity("BAL2", FinancialEntity.EntityGroupEnum.Resident, 1875)
        Dim Repeater As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Repeater.Start()
        Globals.GlobalSettings.UserOptions.PhoneServerPort = CType(Repeater.LocalEndpoint, Net.IPEndPoint).Port
        Dim Connection As New EmailConnector.ServerConnection(EmailConnector.ServerConnection.ServiceTypes.EmailConnector, "127.0.0.1")
        Dim Worker As New Threading.Thread(AddressOf Connection.StartThread) With {.IsBackground = True}
        Worker.Start()
        Try
            Dim Accept As Threading.Tasks.Task(Of Net.Sockets.TcpClient) = Repeater.AcceptTcpClientAsync()
            Assert.True(Accept.Wait(60000))
            Using Client As Net.Sockets.TcpClient = Accept.Result
                Client.ReceiveTimeout = 90000
                Dim Reader As New BinaryReader(Client.GetStream)
                Dim Writer As New BinaryWriter(Client.GetStream)
                Assert.StartsWith("INFO;", Reader.ReadString())
                Writer.Write("REQUEST;SITE;BAL2;GETACTUALBALANCE;BAL2")
                Writer.Flush()
                Assert.Equal("RESULT;BAL2;" & Globals.GlobalSettings.UserOptions.PhoneSiteCode & ";GETACTUALBALANCE;1875", Reader.ReadString())
            End Using
        Finally
            Connection.StopThread()
            Repeater.Stop()
        End Try
    End Sub

End Class
