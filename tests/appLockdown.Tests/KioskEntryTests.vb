Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The booking kiosk's cash becoming a resident's receipt: the resident screen's Kiosk Entry opens
''' a session for the resident on the booking kiosk service (001, BookingKiosk.exe under
''' mono-service with the acceptor stand-ins, as the kiosk tests run it, against this site), the
''' bill and coin fed to the acceptors make the receipt's amount, and Save receives it into the
''' kiosk's cash drawer.
''' </summary>
<Collection("Program")>
Public Class KioskEntryTests
    Implements IDisposable

    Private ReadOnly _Program As ProgramFixture

    Public Sub New(ByVal Program As ProgramFixture)
        _Program = Program
    End Sub

    ''' <summary>The notices a test leaves open (receipts and reports that failed to print) are closed.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
            Popup.Close()
        Next
    End Sub

    Private Shared Function FreePort() As Integer
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        FreePort = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
    End Function

    <Fact>
    Public Sub KioskEntryReceivesTheCashTheKioskTookForTheResident()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("KSK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Drawer As CashDrawer = New CashDrawerList().NewCashDrawer
        Drawer.Name = "Booking Kiosk " & Resident.ResidentIDString
        Drawer.BankAccountID = OpenSite.Bank.BankAccountID
        Drawer.DBNew()
        ' The kiosk's options as Options saves them: its port, cash drawer, bill acceptor and coin
        ' acceptor, under this station as the login's registry keeps them, where the service reads them.
        Dim SiteRegistry As clDatabase.Registry = Globals.GlobalSettings.Registry
        Globals.GlobalSettings.Registry = New clDatabase.Registry(Globals.GlobalSettings.Database, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.CurrentFacility.FacilityID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID)
        Dim Port As Integer = FreePort()
        With Globals.GlobalSettings.UserOptions
            .EnableBookingKiosk = True
            .KioskPort = CStr(Port)
            .KioskCashDrawer = CInt(Drawer.CashDrawerID)
            .ATMBillAcceptorEnable = True
            .CoinEnable = True
            .KioskCoinType = 1
            .LockdownAutoUpdatingEnabled = False
        End With

        Dim Folder As String = Path.Combine(Path.GetTempPath(), "lockdown-kiosk-" & Guid.NewGuid.ToString("N"))
        Dim Bin As String = Path.Combine(Folder, "bin")
        Directory.CreateDirectory(Bin)
        Dim Here As String = AppDomain.CurrentDomain.BaseDirectory
        For Each Name As String In {"BookingKiosk.exe", "libBookingKiosk.dll", "libBookingKiosk.dll.config", "libhiif.so", "log4net.dll", "Xceed.Zip.dll", "Xceed.FileSystem.dll"}
            File.Copy(Path.Combine(Here, Name), Path.Combine(Bin, Name))
        Next
        Dim Server As String = _Program.Database.ConnectionString("").Split(""""c)(1)
        ' Its config.ini names this site's database server and the site.
        File.WriteAllLines(Path.Combine(Folder, "config.ini"), {"12", Folder, Folder, Server, Folder, Globals.GlobalSettings.Site.Name, "", "", "10", "sa", "", "", "", "0", "", "", "True", "True"})
        Dim Mono As String = Process.GetCurrentProcess().MainModule.FileName
        Dim Link As String = "/dev/ttyUSB" & (100 + New Random().Next(800))
        Dim Coins As String = Path.Combine(Folder, "coins.txt")
        File.WriteAllText(Coins, "")
        Dim BillAcceptor As Process = Process.Start(New ProcessStartInfo(Mono, """" & Path.Combine(Here, "Acceptors.exe") & """ --link " & Link) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        BillAcceptor.StandardOutput.ReadLine()
        Dim Start As New ProcessStartInfo(Mono, "/usr/lib/mono/4.5/mono-service.exe -l:" & Path.Combine(Folder, "kiosk.lock") & " " & Path.Combine(Bin, "BookingKiosk.exe")) With {.UseShellExecute = False, .WorkingDirectory = Bin}
        Dim Stubs As New DirectoryInfo(Here)
        While Not File.Exists(Path.Combine(Stubs.FullName, "stubs", "Acceptors", "bin", "libptyserial.so"))
            Stubs = Stubs.Parent
        End While
        Start.EnvironmentVariables("LD_PRELOAD") = Path.Combine(Stubs.FullName, "stubs", "Acceptors", "bin", "libptyserial.so")
        Start.EnvironmentVariables("HIIF_COINS") = Coins
        Dim Service As Process = Process.Start(Start)
        ' The service keeps a session open only while the desktop program (a process named Lockdown) runs.
        File.Copy("/bin/sleep", Path.Combine(Folder, "Lockdown"))
        Dim Desktop As Process = Process.Start(New ProcessStartInfo(Path.Combine(Folder, "Lockdown"), "600") With {.UseShellExecute = False})

        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Fed As Boolean = False, Saved As Boolean = False, Ticks As Integer = 0
        Try
            Dim Kiosk As New BookingKiosk.Communication(CStr(Port))
            For i As Integer = 1 To 240
                Try
                    If Kiosk.FoundBillAcceptor() AndAlso Kiosk.FoundCoinAcceptor() Then Exit For
                Catch ex As Net.WebException
                End Try
                Threading.Thread.Sleep(250)
            Next
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            ' Once the entry shows, a $10 bill and a quarter go into the acceptors; Save once its
            ' amount shows both.
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmAdd Then Return ReportScreenTests.Record(Seen)(f)
                                  Ticks += 1
                                  Dim Entry As ucAdd = MainWindowTests.Find(Of ucAdd)(f, "UcAdd1")
                                  If Not Fed AndAlso Kiosk.KioskRunning() Then
                                      Fed = True
                                      BillAcceptor.StandardInput.WriteLine("10")
                                      File.AppendAllText(Coins, "25" & vbLf)
                                  ElseIf Entry.Amount = 1025 AndAlso Not Saved Then
                                      Saved = True
                                      Entry.Comment = "Booking deposit"
                                      Dim Save As Button = MainWindowTests.Find(Of Button)(f, "cmdSave")
                                      f.BeginInvoke(New Action(AddressOf Save.PerformClick))
                                  End If
                                  Return Ticks < 400
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Kiosk Entry"))
            Assert.True(Saved, "fed " & Fed & "; " & String.Join(vbLf, Seen))
            ' The session ended with the entry.
            Assert.False(Kiosk.KioskRunning())
        Finally
            Window.Close()
            For Each p As Process In {Service, BillAcceptor, Desktop}
                If Not p.HasExited Then p.Kill()
            Next
            If File.Exists(Link) Then File.Delete(Link)
            Directory.Delete(Folder, True)
            Globals.GlobalSettings.UserOptions.EnableBookingKiosk = False
            Globals.GlobalSettings.Registry = SiteRegistry
        End Try
        Assert.True(1025 = Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID), String.Join(vbLf, Seen))
        Dim Receipts As New TransactionList
        Receipts.DBFind(True, TransactionList.DBFindEnum.EntityMoneyReceipts, Resident.EntityID)
        Dim Receipt As Transaction = Receipts.Cast(Of Transaction).Single(Function(t) t.WriteAmount = 1025)
        Assert.Equal(Drawer.CashDrawerID, CLng(Receipt.CashDrawerID))
        ' Its cash loads are processed: none is left for the resident.
        Dim Loads As New PendingCashLoadList
        Loads.DBFind(PendingCashLoadList.DBFindEnum.UnprocessedByEntityIDAndStationID, Resident.EntityID, Globals.GlobalSettings.Station.StationID)
        Assert.Equal(0, Loads.Count)
    End Sub

End Class
