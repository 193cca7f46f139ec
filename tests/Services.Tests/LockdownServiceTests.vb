Imports System.Net
Imports NetworkCommsDotNet
Imports NetworkCommsDotNet.Connections
Imports NetworkCommsDotNet.Connections.UDP

''' <summary>
''' The back-office service (008) as it runs from OnStart: its first ten-second tick opens the
''' site, starts listening for the stations' server probe, and logs in; its timer work reaches the
''' site database.
''' </summary>
Public Class LockdownServiceTests
    Implements IClassFixture(Of LockdownServiceFixture)

    Private ReadOnly _Fixture As LockdownServiceFixture

    Public Sub New(ByVal Fixture As LockdownServiceFixture)
        _Fixture = Fixture
    End Sub

    ''' <summary>
    ''' A station's server search (frmStationConfig: LDSRVPROBE broadcast on UDP 24544, answer
    ''' LDSRVRESP) is answered by the started service with this server's shared folder and SQL server.
    ''' </summary>
    <Fact>
    Public Sub TheServerProbeOfAStationIsAnsweredWithThisServersSettings()
        Dim Probe As Guid = Guid.NewGuid
        Dim Answers As New Concurrent.ConcurrentQueue(Of String)
        NetworkComms.AppendGlobalIncomingPacketHandler(Of String)("LDSRVRESP", Sub(Header, Connection, Text) Answers.Enqueue(Text))
        Dim Listeners As List(Of ConnectionListenerBase) = Connection.StartListening(ConnectionType.UDP, New IPEndPoint(IPAddress.Any, 24544), False)
        Try
            Dim Mine As String() = Nothing
            Dim Until As Date = Now.AddSeconds(40)
            Do While Mine Is Nothing AndAlso Now < Until
                UDPConnection.SendObject(Of Object)("LDSRVPROBE", Probe.ToString() & "|" & Environment.MachineName, New IPEndPoint(IPAddress.Broadcast, 24544))
                Threading.Thread.Sleep(1000)
                Mine = Answers.Select(Function(a) a.Split("|"c)).FirstOrDefault(Function(p) p(0) = Probe.ToString() AndAlso p(1) = _Fixture.SharedFolder)
            Loop
            Assert.NotNull(Mine)
            Assert.Equal(_Fixture.ServerName, Mine(3))
            Assert.Equal("True", Mine(7))
        Finally
            Connection.StopListening(Listeners)
            NetworkComms.RemoveGlobalIncomingPacketHandler("LDSRVRESP")
        End Try
    End Sub

    ''' <summary>
    ''' A deposit a kiosk completed for a resident is posted to the resident's account by the
    ''' service's minute work (every sixth ten-second tick) and marked posted.
    ''' </summary>
    <Fact>
    Public Sub TheMinuteWorkPostsACompletedKioskDepositToTheResident()
        _Fixture.LogIn()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("KIOSK1", FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Deposit As New KioskTransaction
        Deposit.EntityID = Resident.EntityID
        Deposit.ReceiptNumber = "R100"
        Deposit.Type = KioskTransaction.TransactionType.CashDeposit
        Deposit.Amount = 2500
        Deposit.DatePosted = Date.Now
        Deposit.GUID = Guid.NewGuid.ToString
        Deposit.IsComplete = True
        Deposit.DBNew()

        Dim Posted As New KioskTransactionList
        Dim Until As Date = Date.Now.AddSeconds(150)
        Do
            Threading.Thread.Sleep(2000)
            Try
                Posted.DBFind(True, KioskTransactionList.DBFindEnum.ByGUID, Deposit.GUID)
            Catch ex As Exception When TypeOf ex.InnerException Is SqlClient.SqlException
                ' The SQL Server stand-in locks the whole database file, so a read can wait out its
                ' timeout while the service's threads write; the next poll reads again.
            End Try
        Loop Until (Posted.Count > 0 AndAlso Posted.Item(0).IsPosted) OrElse Date.Now > Until
        Assert.True(Posted.Item(0).IsPosted)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID, Nothing, Nothing)
        Assert.Equal(2500, Residents.Item(0).GetPrimaryAccountBalance())
    End Sub

    ''' <summary>
    ''' A count a kiosk's administrator requests for a cash drawer (saved at the drawer's scope with the
    ''' requesting user) is taken by the service's ten-second work: the drawer is closed, the count is
    ''' credited to that user, and the response clears the request.
    ''' </summary>
    <Fact>
    Public Sub ACountRequestedForACashDrawerClosesItForTheRequestingUser()
        _Fixture.LogIn()
        Dim Drawers As New CashDrawerList
        Drawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
        Dim Drawer As CashDrawer = Drawers.Cast(Of CashDrawer).First(Function(d) d.Name = "Cash Drawer #1")
        Globals.GlobalSettings.CashDrawer = Drawer
        OpenSite.OpenEntity("COUNT1", FinancialEntity.EntityGroupEnum.Resident, 1500)
        Dim Clerks As New UserList
        Clerks.DBFind(UserList.DBFindEnum.ByUserName, "CLERK")
        Dim Clerk As User = Clerks.Item(0)
        Globals.GlobalSettings.UserOptions.SetCashDrawerCountRequest(Drawer.CashDrawerID, Date.Now, Clerk.UserID)

        Dim CountID As Integer = -1
        Dim Until As Date = Date.Now.AddSeconds(60)
        Do While CountID <= 0 AndAlso Date.Now < Until
            Threading.Thread.Sleep(2000)
            CountID = Globals.GlobalSettings.UserOptions.GetCashDrawerCountResponse(Drawer.CashDrawerID)
        Loop
        Assert.True(CountID > 0)
        Assert.Equal(#1/1/1900#, Globals.GlobalSettings.UserOptions.CashdrawerCountRequest(Drawer.CashDrawerID))
        Dim Counted As New TransactionList
        Counted.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, CountID)
        Assert.Equal(Clerk.UserID, Counted.Item(0).UserID)
    End Sub

    ''' <summary>
    ''' Phone time billed to the phone time fund with the CTI phone interface and the program's
    ''' local vendor mocks on: the service's minute work sends the queued purchase to the CTI mock,
    ''' which keeps the balance in its file (C:\Lockdown\DebitTime\CTI, under Mono a folder C: of
    ''' the working directory), marks it done, and the mock's inquiry answers the amount bought; the
    ''' purchase's upload to the trust fund reaches the deposit service stand-in
    ''' (stubs/DepositService, at the AlvoZaKioskServiceEndpoint option), which keeps it, and is
    ''' marked done.
    ''' </summary>
    <Fact>
    Public Sub PhoneTimeBilledToThePhoneFundReachesTheCTIPhoneMockAndTheDepositService()
        _Fixture.LogIn()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("PHONE", FinancialEntity.EntityGroupEnum.SiteFund, 0)
        With Globals.GlobalSettings.UserOptions
            .PhoneCardFund = CInt(Fund.EntityID)
            .PhoneAllowPhoneTimePurchases = True
            .CTIDebitInterfaceEnabled = True
            .EnableLocalDebitTimeMockups = True
        End With
        Directory.CreateDirectory("C:/Lockdown/DebitTime/CTI")
        Dim Deposits As New DepositService.DepositServer(0)
        Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceEndpoint = Deposits.Url
        Try
            Dim Resident As FinancialEntity = OpenSite.OpenEntity("CTI" & New Random().Next(100000, 999999), FinancialEntity.EntityGroupEnum.Resident, 2000)
            Dim BillID As Long = Resident.BillInternal(Nothing, Fund, 650, "Phone time", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)

            Dim Queue As New FinancialInterfaceList
            Dim Purchase As Func(Of FinancialInterface) = Function() Queue.Cast(Of FinancialInterface).Single(Function(q) q.Type = FinancialInterface.FinancialInterfaceTypes.CTIDebitTime)
            Dim Upload As Func(Of FinancialInterface) = Function() Queue.Cast(Of FinancialInterface).Single(Function(q) q.Type = FinancialInterface.FinancialInterfaceTypes.CTIDebitTimeTFUpload)
            Dim Until As Date = Date.Now.AddSeconds(150)
            Do
                Threading.Thread.Sleep(2000)
                Queue.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, BillID)
            Loop Until (Purchase().IsComplete AndAlso Upload().IsComplete) OrElse Date.Now > Until
            Assert.True(Purchase().IsComplete)
            Dim Attempts As New FinancialInterfaceDetailList
            Attempts.DBFind(True, FinancialInterfaceDetailList.DBFindEnum.ByFinancialInterfaceID, Purchase().FinancialInterfacesID)
            Assert.True(Attempts.Cast(Of FinancialInterfaceDetail).Single.Success)
            Assert.Equal(650, New CTIPhoneInterface().DebitInquiry(Resident))
            Assert.True(Upload().IsComplete)
            Dim Kept As Xml.Linq.XElement = Deposits.Transactions.Single
            Dim Field As Func(Of String, String) = Function(Name) Kept.Elements.Single(Function(e) e.Name.LocalName = Name).Value
            Assert.Equal(Upload().Guid.ToString, Field("TransactionGUID"))
            Assert.Equal("650", Field("Amount"))
            Assert.Equal("0", Field("TFFee"))
            Assert.Equal(Resident.ResidentIDString, Field("PhoneAccount"))
            Assert.Equal("200", Field("Type"))
        Finally
            Deposits.Dispose()
            Globals.GlobalSettings.UserOptions.CTIDebitInterfaceEnabled = False
            Directory.Delete("C:", True)
        End Try
    End Sub

End Class
