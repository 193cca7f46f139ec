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
    ''' Stops the connection as the service does and waits for its request-fill threads to end: one
    ''' still in its pass would log in again to the site the next test class opens.
    ''' </summary>
    Private Shared Sub StopConnection(ByVal Connection As EmailConnector.ServerConnection)
        Connection.StopThread()
        Dim Threads As Dictionary(Of Integer, Threading.Thread) = CType(GetType(EmailConnector.ServerConnection).GetField("_RequestFillDict", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Connection), Dictionary(Of Integer, Threading.Thread))
        For Each Fill As Threading.Thread In Threads.Values.ToArray
            Fill.Join(60000)
        Next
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
            StopConnection(Connection)
            Repeater.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A phone caller's card payment (CHARGERESIDENTCARD: the resident, his stored card's payment
    ''' ticket, the amount): with the card service stand-in set by this test to approve, the connector
    ''' charges the stored card, deposits the amount to the resident through the gift card fund and
    ''' answers 1; the deposit service stand-in tracks the payment as approved.
    ''' </summary>
    <Fact>
    Public Sub APhoneCardPaymentIsChargedAndDepositedToTheResident()
        _Fixture.LogIn()
        Dim Folder As String = Path.GetDirectoryName(GetType(EmailConnectorTests).Assembly.Location)
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("CARD5", FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim GiftCards As New FinancialEntity With {.Name = "GIFT CARDS", .EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund, .IsActive = True, .PrimaryBankAccountID = Resident.PrimaryBankAccountID}
        GiftCards.OpenEntity(Globals.GlobalSettings.Database, 0, Nothing, "", False, Now, Now, "", 0, 0, False)
        Using Cards As New CreditCardService.CreditCardServer(0), Deposits As New DepositService.DepositServer(0), Svc As New DepositService.DepositSvcServer(0, Path.Combine(Folder, "tokenized.pfx"))
            Cards.Approves = True
            With Globals.GlobalSettings.UserOptions
                .CCServiceEndpoint = Cards.Url
                .AlvoZaKioskServiceEndpoint = Deposits.Url
                .AlvoZaKioskSVCEndpoint = Svc.Url
                .GiftCardEntityID = GiftCards.EntityID
                .CreditCardSiteCode = "CC5"
            End With
            ' A card stored as Store Credit Card stores it: an encrypted reader's swipe, track 1 in hex as its field 2.
            Dim Swipe As String = "%B4111^DOE/JANE^?|0600|" & String.Concat(Text.Encoding.ASCII.GetBytes("%B4111111111111111^DOE/JANE^3012101?").Select(Function(b) b.ToString("X2"))) & "|||||||00"
            Dim Ticket As Guid = CreditCard.StoreResidentCreditCard(Swipe, Resident.GUIDRef).PaymentTicket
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
                    Writer.Write("REQUEST;SITE;CARD5;CHARGERESIDENTCARD;CARD5;" & Ticket.ToString & ";2500;False")
                    Writer.Flush()
                    Assert.Equal("RESULT;CARD5;" & Globals.GlobalSettings.UserOptions.PhoneSiteCode & ";CHARGERESIDENTCARD;1", Reader.ReadString())
                End Using
            Finally
                StopConnection(Connection)
                Repeater.Stop()
            End Try
            Assert.Equal(2500L, Resident.GetPrimaryAccountBalance())
            Dim Payment As DepositService.DepositServer.Payment = Assert.Single(Deposits.Payments)
            Assert.Equal(2500L, Payment.Amount)
            Assert.Equal("TransactionApproved", Payment.CCResponse)
        End Using
    End Sub

    ''' <summary>
    ''' A phone caller changing his passcode (CREATEPASSWORDSECURE: the resident, the new passcode, the
    ''' old one) who gives a wrong old passcode gets the mismatch code (2) and no passcode back.
    ''' </summary>
    <Fact>
    Public Sub AWrongOldPasscodeIsAnsweredWithoutTheStoredPasscode()
        _Fixture.LogIn()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PIN6", FinancialEntity.EntityGroupEnum.Resident, 0)
        Resident.PhonePassword = 4321
        Resident.DBUpdate()
        Dim Reply As String = New EmailConnector.RequestFiller().FillRequest("REQUEST;SITE;PIN6;CREATEPASSWORDSECURE;PIN6;5678;1111")
        Assert.Equal("RESULT;PIN6;" & Globals.GlobalSettings.UserOptions.PhoneSiteCode & ";CREATEPASSWORDSECURE;2;0;", Reply)
    End Sub

End Class
