Imports System.Threading
Imports CTI32Engine
Imports LockdownIVR

''' <summary>
''' The phone system end to end: a scripted call on the board stand-in runs 007's menu, whose
''' requests go through the request repeater stand-in (stubs/Repeater) to 005's connector classes,
''' logged in to a site database on the SQL Server stand-in; all in this process.
''' </summary>
Public Class PhoneCallBalanceTests
    Implements IDisposable

    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "PhoneCall" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Database As New SiteDatabaseFixture

    Public Sub New()
        Directory.CreateDirectory(_Dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Database.Dispose()
        Directory.Delete(_Dir, True)
    End Sub

    <Fact>
    Public Sub CallerLoggedInWithPinHearsTheBalance()
        OpenSite.Open(_Database)
        Dim resident As FinancialEntity = OpenSite.OpenEntity("2001", FinancialEntity.EntityGroupEnum.Resident, 12345)
        resident.PhonePassword = 4321
        resident.DBUpdate()
        ' The connector serves the site's first inventory location; orders are sales to the default sale fund.
        OpenSite.OpenEntity("Commissary", FinancialEntity.EntityGroupEnum.Inventory, 0)
        Dim sales As FinancialEntity = OpenSite.OpenEntity("Commissary Sales", FinancialEntity.EntityGroupEnum.SiteFund, 0)
        ' The connector's service user (config.ini names none, so the default), with the password the connector logs in with and the site's facility.
        Dim service As New User With {.UserName = Globals.GlobalSettings.StationConfig.ServiceUserName, .FirstName = "Phone", .LastName = "Connector", .Password = "<service-user-password>", .IsActive = True, .DefaultFacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID}
        service.DBNew(Nothing)
        ' The phone options: the site code callers key in and where the repeater listens (007 dials 127.0.0.1:80).
        With Globals.GlobalSettings.UserOptions
            .PhoneSiteCode = "4711"
            .PhoneServerAddress = "127.0.0.1"
            .PhoneServerPort = 80
            .PhonePlayActualBalance = True
            .DefaultSaleEntityID = sales.EntityID
        End With

        Dim repeater As New Repeater.RequestRepeater("127.0.0.1", 80)
        repeater.Start()
        ' The connector logs in on its own thread from config.ini, as the service does.
        Dim configFile As String = Globals.GlobalSettings.StationConfig.ConfigFilename
        Dim saved As String = If(File.Exists(configFile), File.ReadAllText(configFile), Nothing)
        Dim port As String = _Database.ConnectionString("").Split(","c, """"c)(2)
        File.WriteAllLines(configFile, {"12", _Dir, _Dir, "127.0.0.1," & port, _Dir, "", "", "", "10", "sa", "", "", "", "", "", "", "True", "True"})
        Dim connector As New EmailConnector.ServerConnection(EmailConnector.ServerConnection.ServiceTypes.PhoneConnector, "127.0.0.1")
        Dim eng As Engine = Nothing
        Try
            connector.NumberOfThreads = 2
            Dim connectorThread As New Thread(AddressOf connector.StartThread) With {.IsBackground = True}
            connectorThread.Start()
            Assert.True(WaitForConnector(), "the connector did not answer through the repeater")

            Dim script As String = Path.Combine(_Dir, "calls.txt")
            Dim board As String = Path.Combine(_Dir, "board.log")
            ' English, the site code, the resident's ID and PIN; then the caller hangs up at the main menu.
            File.WriteAllText(script, "1 4711# 2001# 4321#" & vbLf)
            Environment.SetEnvironmentVariable("CTI32_SCRIPT", script)
            Environment.SetEnvironmentVariable("CTI32_LOG", board)
            eng = New Engine
            eng.Start(PhoneSystemTests.WriteConfig(_Dir,
                "<Boards><ID>1</ID><Name>dxxxB1</Name><LineType>ANALOG</LineType><NumPorts>1</NumPorts>" &
                "<Ports><ID>1</ID><TwoWay>IN</TwoWay><DefaultDID>0</DefaultDID><Name>dxxxB1C1</Name><T1Name></T1Name><Mask></Mask></Ports>" &
                "</Boards>", "Wave8", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LockdownIVR.dll")))
            Assert.True(PhoneSystemTests.WaitForText(Path.Combine(_Dir, "engine.log"), "Call Ended", 1))

            Dim events As String = File.ReadAllText(board)
            ' "You have" (E39) the actual balance, "you can spend" (E41) the spendable balance, then the menu.
            Assert.Matches("PLAY \d+ \S*E39\.wav\nTTS \d+ \D*123\.45\n", events)
            Assert.Matches("PLAY \d+ \S*E41\.wav\nTTS \d+ \D*123\.45\n", events)
            Assert.Matches("PLAY \d+ \S*E31\.wav", events)
        Finally
            If eng IsNot Nothing Then eng.Stop()
            Environment.SetEnvironmentVariable("CTI32_SCRIPT", Nothing)
            Environment.SetEnvironmentVariable("CTI32_LOG", Nothing)
            repeater.Stop()
            connector.StopThread()
            If saved Is Nothing Then File.Delete(configFile) Else File.WriteAllText(configFile, saved)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for today's phone hours through the repeater, as the menu's requestor does, until the
    ''' connector answers.
    ''' </summary>
    Private Function WaitForConnector() As Boolean
        Dim until As Date = Now.AddSeconds(60)
        While Now < until
            Using requestor As New PhoneSystemRequestor
                requestor.SiteCode = "4711"
                requestor.ConnectToServer()
                Try
                    If requestor.IsFacilityConnected() Then Return True
                Catch ex As NullReferenceException
                    ' A slow answer makes the requestor log its retry to a call line, and it has none here.
                End Try
            End Using
            Thread.Sleep(500)
        End While
        Return False
    End Function
End Class
