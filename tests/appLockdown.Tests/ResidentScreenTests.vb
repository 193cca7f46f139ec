' Checks the resident and transaction areas of the main window by driving the running program. It
' covers money received on the resident screen, a receipt's balance as of its own deposit, the
' phone-password and new-ID links, and each menu and explorer entry opening its screen. It also
' covers a new site's first login. Screens are opened by clicking explorer bar items or menus
' inside Window.Watch, so the dialogs they raise reach the Window.OnDialog callback, and residents
' are loaded by invoking the screen's private find-dropdown handler. OnANewSite swaps the global
' settings for a fresh site's for the length of its work and puts the originals back in Finally.
Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The resident and transaction areas of the main window: the resident account screen opened
''' from the explorer bar for a resident the test made, money received on it through its own
''' Receive Money dialog, each menu and explorer entry of both areas opening its screen, and a
''' new site's ADMIN logging in and opening the resident screen before the site has a transfer
''' access token.
''' </summary>
<Collection("Program")>
Public Class ResidentScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ReceivingMoneyOnTheResidentScreenRaisesTheBalance()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RCV" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Window As New ScreenEntries
        Try
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "EditInmate")
            Dim Screen As ucInmate = DirectCast(Window.TopScreen(), ucInmate)
            ' If the top screen is not ucInmate, the assertion reports Window.WhyNot to explain
            ' what opened instead.
            Assert.True(Screen IsNot Nothing, Window.WhyNot("ucInmate"))
            ' The account as the screen's find box hands it on (its AccountSelected, committed).
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            ' The screen must now hold the test's resident.
            Assert.Equal(Resident.EntityID, Screen.Inmate.EntityID)

            ' The Receive Money dialog takes $25.00 cash and is saved as its Save button does.
            Dim Saved As Boolean = False
            ' Counts the callbacks after the save; the 3 s in the comment below is 20 of them,
            ' about 150 ms each.
            Dim Waited As Integer = 0
            Window.OnDialog = Function(f As Form)
                                  ' Only the first frmAdd is filled and saved, and Saved stops a
                                  ' second fill.
                                  If TypeOf f Is frmAdd AndAlso Not Saved Then
                                      Saved = True
                                      Dim Entry As ucAdd = MainWindowTests.Find(Of ucAdd)(f, "UcAdd1")
                                      ' 2500 cents is the $25.00 received.
                                      Entry.Amount = 2500
                                      Entry.Comment = "Family deposit"
                                      Dim Save As Button = MainWindowTests.Find(Of Button)(f, "cmdSave")
                                      f.BeginInvoke(New Action(AddressOf Save.PerformClick))
                                      Return True
                                  End If
                                  ' The saved dialog closes itself; one still open after 3 s is closed.
                                  Waited += 1
                                  ' Any dialog that is not frmAdd returns False and is closed at
                                  ' once.
                                  Return TypeOf f Is frmAdd AndAlso Waited < 20
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Receive Money"))
            Assert.True(Saved)
            ' 1000 cents to start plus 2500 received gives 3500 cents.
            Assert.Equal(3500, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))

            Dim Receipts As New TransactionList
            Receipts.DBFind(True, TransactionList.DBFindEnum.EntityMoneyReceipts, Resident.EntityID)
            ' A money receipt of 2500 cents must be on record for the resident.
            Assert.True(Receipts.Cast(Of Transaction).Any(Function(t) t.WriteAmount = 2500))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A receipt for a deposit whose last line was posted 62 minutes after it shows the main
    ''' balance as it stood after that deposit, not the balance after the later one.
    ''' </summary>
    <Fact>
    Public Sub AReceiptAnHourBeforeItsLastLineShowsTheBalanceOfItsDeposit()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RCT" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' Posted is 62 minutes ago. Deposits of 1000 one minute earlier, 500 at Posted and 300 now
        ' make the balance 1800, while the 500 deposit's receipt should show 1000 + 500 = 1500.
        Dim Posted As Date = Now.AddMinutes(-62)
        Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, 1000, "Deposit", Transaction.AddTypeEnum.Cash, Posted.AddMinutes(-1), Posted.AddMinutes(-1))
        Dim MainID As Long = Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, 500, "Deposit", Transaction.AddTypeEnum.Cash, Posted, Posted)
        Dim LastID As Long = Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, 300, "Deposit", Transaction.AddTypeEnum.Cash, Posted.AddMinutes(62), Posted.AddMinutes(62))
        Dim Main As New TransactionList, Last As New TransactionList
        Main.DBFind(True, TransactionList.DBFindEnum.TransactionByID, MainID)
        Last.DBFind(True, TransactionList.DBFindEnum.TransactionByID, LastID)
        ' ReceiptCurrentBalance is turned off for the build so the balance is taken as of the
        ' receipt, then restored in Finally for the other tests.
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance
        Dim Accounts As New Text.StringBuilder, Balances As New Text.StringBuilder
        Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance = False
        Try
            ' Builds the receipt lists for the 500 deposit with the last deposit's date and ID.
            ' Account labels go to Accounts and amounts to Balances, line for line.
            ReportFunctions.BuildReceiptAccountBalanceList(Resident, Main(0), New clDatabase.AccountChanges, Last(0).DatePosted, CInt(LastID), False, 0, Accounts, Balances)
        Finally
            Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance = Saved
        End Try
        Assert.Equal(1800L, CLng(Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
        Dim Lines As String() = Balances.ToString.Split({vbNewLine}, StringSplitOptions.None)
        ' Finds the Main Balance label row. The label is prefixed with the bank account name when
        ' more than one bank account exists; otherwise only its ending is matched.
        Dim Row As Integer = Array.FindIndex(Accounts.ToString.Split({vbNewLine}, StringSplitOptions.None), Function(l) l.EndsWith("Main Balance:") AndAlso l.StartsWith(If(Globals.GlobalSettings.BankAccountsAll.Count > 1, OpenSite.Bank.AccountName, "")))
        ' The amount on the same row of Balances must be the 1500 after the deposit, not the 1800
        ' now.
        Assert.Equal(MoneyFormat(1500), Lines(Row))
    End Sub

    <Fact>
    Public Sub ResidentLinksChangeThePhonePasswordAndStartANewAutoID()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PWD" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Window As New ScreenEntries
        Try
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "EditInmate")
            Dim Screen As ucInmate = DirectCast(Window.TopScreen(), ucInmate)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            ' Raises a control's Click by invoking the protected Control.OnClick, inside Watch so
            ' its dialogs are answered.
            Dim Click As Action(Of String) = Sub(Name) Window.Watch(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainWindowTests.Find(Of Control)(Screen, Name), {EventArgs.Empty}))

            ' The phone password link takes the new password typed in its prompt.
            Window.OnDialog = Function(f As Form)
                                  ' Only the password prompt is filled; any other dialog is
                                  ' closed.
                                  If Not TypeOf f Is frmGetInfo Then Return False
                                  MainWindowTests.Find(Of Control)(f, "txtData").Text = "4321"
                                  MainWindowTests.Find(Of Button)(f, "cmdOK").PerformClick()
                                  Return True
                              End Function
            Click("lblResetPhonePassword")
            Dim Saved As New FinancialEntityList
            Saved.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
            ' The saved account, read back, must carry the new password.
            Assert.Equal(4321, Saved.Item(0).PhonePassword)

            ' New ID Number starts a new resident under a numeric ID.
            Click("lblNewAutoID")
            ' An EntityID below 1 means the screen now holds an unsaved resident. Long.Parse
            ' throws unless the new ID is numeric, and the ID must be above 0.
            Assert.True(Screen.Inmate.EntityID < 1 AndAlso Long.Parse(Screen.Inmate.ResidentIDString) > 0, Screen.Inmate.ResidentIDString)
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EachResidentAndTransactionEntryOpensItsScreen()
        Dim Window As New ScreenEntries
        Try
            ' Each entry is kind|name|screen type: E clicks the explorer bar item and M the menu,
            ' and the type must end up on top. Failures returns the entries that did not open
            ' their screen.
            Dim Failed As List(Of String) = Window.Failures({
                "E|EditInmate|ucInmate", "M|Resident Accounts|ucInmate",
                "E|ResidentHousing|ucResHousing", "M|Resident Housing|ucResHousing",
                "M|Merge Accounts|frmResidentMerge", "M|Restrictions|ucRestriction", "E|PreBooking|frmPreBookingMerge",
                "M|PerDiemInvoicing|ucPerDiemReports", "M|PerDiemCustomers|ucINVCustomers",
                "M|Groups|ucPropertyGroups", "M|Property|ucResidentProperty",
                "M|PropertyLocations|frmPropertyLocationEdit", "M|Property Kits|frmPropertyKitsEdit",
                "M|JobEdit|ucResidentJobEdit", "M|Job Assignment|ucJobAssignments",
                "M|Resident Jobs|ucResidentJobs", "M|Worker Pay|ucSimpleWorkerPayment",
                "M|SmartCardInquiry|frmResidentSmartCard", "M|Found Card|frmResidentSmartCard",
                "M|EditWRDeductions|frmDeductionRuleList", "M|Employers|ucEmployers",
                "M|WRPayments|ucWorkReleasePayment", "M|WorkReleaseSchedule|ucWorkReleaseSchedule",
                "E|Billing|frmInmateBill", "M|Billing|frmInmateBill",
                "E|Fix Mistakes|ucVoidTransaction", "M|Fix Mistakes|ucVoidTransaction",
                "E|Receive Money|frmAdd", "M|Receive Money|frmAdd",
                "E|Receive And Bill|frmAdd", "M|Receive And Bill|frmAdd",
                "E|Write Checks|frmInmateCheck", "M|Write Checks|frmInmateCheck",
                "M|Debt Write-off|ucDebtWriteoff",
                "M|Forfeiture Collection|ucResidentForfeiture", "M|Forfeiture Disbursement|ucAccountForfeitureDisbursement",
                "M|Create Giftcard Transaction|frmGetInfo",
                "M|Debt Collection|ucResidentDebtCollectionList", "M|Group Billing|ucBillGroup",
                "M|Group Money Receipt|ucGroupReceipt", "M|Group Pay|ucGroupPay",
                "M|Release Group|ucReleaseGroup2", "M|Group Restriction Assign|ucRestrictGroup",
                "M|Mass Credit|frmMassCredit",
                "M|Edit Tags|frmTagEdit", "M|Tag Remittance|ucTagSweep", "M|Tag Transactions|ucTransactionTagging"})
            ' Every failure is listed in the message, one per line.
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the work on a site made as Admin Options' New Site makes it, then opened and logged into
    ''' as ADMIN (password SERVICE) as the program's start does, in a state of its own.
    ''' </summary>
    Friend Shared Sub OnANewSite(ByVal Name As String, ByVal Work As Action)
        ' The current settings are kept so they can be restored after the work.
        Dim Program As Globals = Globals.GlobalSettings
        Dim NewSite As Site = New SiteList().NewSite
        NewSite.Name = Name
        ' The new site is saved in the site database before fresh global settings are made.
        NewSite.DBNew(Program.SiteDatabase)
        ' Fresh settings are started and then given the current run's station config, site
        ' database and site registry.
        Globals.InitGlobalSettings()
        Globals.GlobalSettings.StationConfig = Program.StationConfig
        Globals.GlobalSettings.SiteDatabase = Program.SiteDatabase
        Globals.GlobalSettings.SiteRegistry = Program.SiteRegistry
        Try
            Dim Initializer As New DatabaseInitializer
            ' Initializes the new site's data and logs in as ADMIN, and the login must succeed
            ' before the work runs.
            Initializer.InitializeSite(NewSite, Update.ProcessTypes.Unspecified, "", True)
            Assert.True(Initializer.LoginUser(NewSite, "ADMIN", "SERVICE"))
            Work()
        Finally
            ' Restored even when the work fails, so later tests run on the original site.
            Globals.GlobalSettings = Program
        End Try
    End Sub

    <Fact>
    Public Sub AdminLogsInToANewSiteAndOpensTheResidentScreenWithNoAccessTokenAndTheCustomerPrices()
        OnANewSite("NEW SITE", Sub()
                                   ' A new site has no transfer access token yet.
                                   Assert.Equal("", Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken)
                                   Dim Window As New ScreenEntries
                                   Try
                                       ' Window.Click returns the type of the screen the explorer
                                       ' item shows.
                                       Dim Shown As String = Window.Click("E", "EditInmate")
                                       Assert.True(Shown = "ucInmate", Shown & " " & Window.WhyNot("ucInmate"))
                                       ' Customer Prices lists the site's Default Pricing with the user who saved it.
                                       Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Customer Prices"))
                                       Dim Lists As Infragistics.Win.UltraWinGrid.UltraGrid = MainWindowTests.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Window.TopScreen(), "gridPricelists")
                                       Assert.Equal("Default Pricing", CStr(Lists.Rows(0).Cells("Name").Value))
                                       Assert.Equal("ADMIN ACCOUNT", CStr(Lists.Rows(0).Cells("User").Value))
                                   Finally
                                       Window.Close()
                                   End Try
                               End Sub)
    End Sub

End Class
