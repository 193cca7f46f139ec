Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The resident screen's Bond CC Pay against the maker's deposit service stand-in
''' (stubs/DepositService, its WCF form over https, reached through the AlvoZaKioskSVCEndpoint
''' option), and Residents › ADOC Import against the ADOC trust fund stand-in
''' (stubs/ADOCCommissaryService, reached through the ADOCCommissaryServiceEndpoint option).
''' </summary>
<Collection("Program")>
Public Class DepositAndADOCServiceTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' Bond CC Pay on a resident's unpaid bond: the OFAC check of the resident's account passes and
    ''' the stored card payoff dialog opens (its stored cards come from the card service, which is
    ''' down, so it says so and closes); once the OFAC staff hold the account, the check answers a
    ''' hit and the payoff does not open.
    ''' </summary>
    <Fact>
    Public Sub BondCCPayOpensThePayoffOnceTheAccountPassesTheOFACCheck()
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As New FinancialEntity
        Agency.Name = "AGENCY " & Tag
        Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Agency.IsBondFund = True
        Agency.IsActive = True
        Agency.OpenEntity(Globals.GlobalSettings.Database, 0, Nothing, "", False, Now, Now, "", 0, 0, False)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("OFAC" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim BondID As Long = Resident.CreateBond(Nothing, Agency, 50000, Transaction.BondTypes.Cash, "", "C-" & Tag, "", "", "", "",
                                                 False, False, False, "", #1/1/1900#, "", 0, Now, Now, "", 0, 0, False, #1/1/1900#)
        Dim Group As PropertyGroup = New PropertyGroupList().NewPropertyGroup
        Group.GroupName = "CARDS " & Tag
        Group.IsActive = True
        Group.DBNew()
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.BondOptionsEnabled
        ' The card service stand-in, stopped.
        Dim Cards As New CreditCardService.CreditCardServer(0)
        Cards.Dispose()
        Using Svc As New DepositService.DepositSvcServer(0, Path.Combine(Folder, "tokenized.pfx"))
            Globals.GlobalSettings.UserOptions.AlvoZaKioskSVCEndpoint = Svc.Url
            Globals.GlobalSettings.UserOptions.CCServiceEndpoint = Cards.Url
            Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = Group.PropertyGroupID
            Globals.GlobalSettings.UserOptions.BondOptionsEnabled = True
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim Window As New ScreenEntries
            Try
                Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
                GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
                Dim Tabs As UltraTabControl = MainWindowTests.Find(Of UltraTabControl)(Screen, "UltraTabControl1")
                Tabs.SelectedTab = Tabs.Tabs("Bonds")
                Dim Bar As UltraExplorerBar = MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1")
                Assert.True(Bar.Groups("Bond Tasks").Items("BondCCPay").Visible)
                Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridBonds")
                Dim Seen As New List(Of String)
                Dim Payoff As Boolean
                ' The payoff dialog is open (loading its stored cards) when its card service error shows.
                Window.OnDialog = Function(f As Form)
                                      If TypeOf f Is frmStoredCardPayoff OrElse Application.OpenForms.OfType(Of frmStoredCardPayoff).Any Then Payoff = True
                                      If TypeOf f Is frmErrorBox Then Seen.Add(DirectCast(f, frmErrorBox).UserActionMsg)
                                      Return ReportScreenTests.Record(Seen)(f)
                                  End Function
                Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = BondID).Selected = True
                Window.Watch(Sub() ScreenEntries.ClickItem(Screen, Bar, "BondCCPay"))
                Assert.True(Payoff, String.Join(vbLf, Seen))
                Assert.Contains(Seen, Function(s) s.Contains("problem accessing the stored credit cards"))

                Svc.Hold(Resident.GUIDRef.ToString)
                Payoff = False
                Seen.Clear()
                Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = BondID).Selected = True
                Window.Watch(Sub() ScreenEntries.ClickItem(Screen, Bar, "BondCCPay"))
                Assert.False(Payoff, String.Join(vbLf, Seen))
                Assert.Contains(Seen, Function(s) s.Contains("so that our OFAC staff can open his/her account"))
            Finally
                Window.Close()
                Threading.Thread.CurrentThread.CurrentCulture = Culture
                Globals.GlobalSettings.UserOptions.BondOptionsEnabled = Saved
                Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = 0
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' ADOC Import brings each active resident's balance in line with the trust fund: two residents
    ''' the trust fund holds get its balances (one raised, one lowered); the others, whom it does
    ''' not hold, are left alone.
    ''' </summary>
    <Fact>
    Public Sub ADOCImportSyncsTheResidentsBalancesWithTheTrustFund()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Raised As FinancialEntity = OpenSite.OpenEntity("AIS" & Tag & "A", FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Lowered As FinancialEntity = OpenSite.OpenEntity("AIS" & Tag & "B", FinancialEntity.EntityGroupEnum.Resident, 5000)
        Dim Other As FinancialEntity = OpenSite.OpenEntity("AIS" & Tag & "C", FinancialEntity.EntityGroupEnum.Resident, 700)
        Using Server As New ADOCCommissaryService.TrustFundServer(0)
            Server.Account(Globals.GlobalSettings.Site.Code, Raised.ResidentIDString, 25.5D)
            Server.Account(Globals.GlobalSettings.Site.Code, Lowered.ResidentIDString, 12.25D)
            Globals.GlobalSettings.UserOptions.ADOCCommissaryServiceEndpoint = Server.Url
            Dim Window As New ScreenEntries
            Try
                Assert.Contains("Import Complete.", Window.Click("M", "ADOC Import"))
            Finally
                Window.Close()
            End Try
        End Using
        Assert.Equal(2550L, Raised.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Assert.Equal(1225L, Lowered.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Assert.Equal(700L, Other.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
    End Sub

End Class
