' Works the banking and fund screens end to end and checks the ledger rows they write. The cash
' tests switch the shared cash drawer and the thread culture, open residents so their cash lands
' in a chosen drawer, count it on the Cash Drawer screen and deposit it through Make Deposit. The
' other tests make tags, funds, groups and settlements through their own editing forms. Forms that
' open as dialogs are filled by the handler placed in Window.OnDialog before the menu is clicked,
' while screens are read from Window.TopScreen. Each test saves the global settings it changes and
' puts them back in Finally.
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Banking and funds: cash drawers counted on Banking › Cash Drawer and their counts
''' deposited by Make Deposit, petty cash counted, funds made on Edit Funds.
''' </summary>
<Collection("Program")>
Public Class BankingFundsTests

    ''' <summary>
    ''' xUnit passes in the shared fixture of the Program collection; the body is empty, so the
    ''' parameter only binds these tests to that fixture.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>A cash drawer of the site's bank, as the administrator sets one up.</summary>
    Private Shared Function NewDrawer(ByVal Name As String, ByVal PettyCash As Boolean) As CashDrawer
        ' The bank, petty cash flag and active flag are all set before DBNew, so the drawer is
        ' written with them.
        Dim Drawer As CashDrawer = New CashDrawerList().NewCashDrawer
        Drawer.Name = Name
        Drawer.BankAccountID = OpenSite.Bank.BankAccountID
        Drawer.PettyCashDrawer = PettyCash
        Drawer.IsActive = True
        Drawer.DBNew()
        Return Drawer
    End Function

    ''' <summary>
    ''' Residents booked with cash at two stations: each drawer shows what it took as Expected and
    ''' is counted; Make Deposit deposits both counts.
    ''' </summary>
    <Fact>
    Public Sub TwoDrawersCountedAreDepositedByMakeDeposit()
        ' Six hex digits of a new GUID keep this run's drawer and resident names apart from
        ' earlier runs.
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        ' The station's own drawer is kept so Finally can restore this shared setting after the
        ' test switches it.
        Dim Station As CashDrawer = Globals.GlobalSettings.CashDrawer
        Dim First As CashDrawer = NewDrawer("FRONT " & Tag, False)
        Dim Second As CashDrawer = NewDrawer("BOOKING " & Tag, False)
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' en-US makes the Expected label read as "$25.00" whatever the machine's culture, which
        ' the string asserts depend on; the saved culture is restored in Finally.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As ScreenEntries = Nothing
        Try
            ' OpenEntity books the resident's opening cash into whichever drawer is current. The
            ' 4000 cents ($40.00) therefore go to Second and the 2500 cents ($25.00) go to First.
            Globals.GlobalSettings.CashDrawer = Second
            OpenSite.OpenEntity("CDB" & Tag, FinancialEntity.EntityGroupEnum.Resident, 4000)
            Globals.GlobalSettings.CashDrawer = First
            OpenSite.OpenEntity("CDA" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2500)
            ' The window is made only after both residents exist, so the Cash Drawer screen finds
            ' First's takings already there.
            Window = New ScreenEntries
            Dim Seen As New List(Of String)
            Window.OnDialog = ReportScreenTests.Record(Seen)

            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Cash Drawer"))
            Dim Screen As ucCashDrawer = DirectCast(Window.TopScreen(), ucCashDrawer)
            Dim Adds As New List(Of Long)
            ' Count checks one drawer. The Expected label must equal the amount, and the grid must
            ' hold exactly one row, because Single throws otherwise. That row's transaction ID is
            ' kept for the deposit checks. The amount is then typed without its dollar sign, so
            ' "$25.00" becomes "25.00", and counted, after which Expected must read $0.00.
            Dim Count = Sub(Expected As String)
                            Assert.Equal(Expected, MainWindowTests.Find(Of Control)(Screen, "lblExpected").Text)
                            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridTransactions")
                            Adds.Add(CLng(Grid.Rows.Cast(Of UltraGridRow).Single.Cells("TransactionID").Value))
                            MainWindowTests.Find(Of Control)(Screen, "txtCount").Text = Expected.TrimStart("$"c)
                            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdCount").PerformClick())
                            Assert.Equal("$0.00", MainWindowTests.Find(Of Control)(Screen, "lblExpected").Text)
                        End Sub
            Count("$25.00")
            ' The second drawer chosen on the screen.
            Dim Drawers As ComboBox = MainWindowTests.Find(Of ComboBox)(Screen, "cmbCashDrawer")
            ' The combo's items carry drawer IDs, so the index of the item holding Second's ID is
            ' chosen.
            Drawers.SelectedIndex = Drawers.Items.Cast(Of Infragistics.Win.ValueListItem).ToList.FindIndex(Function(i) CLng(i.DataValue) = Second.CashDrawerID)
            ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so its
            ' protected raiser is invoked by reflection to make the screen switch to the second
            ' drawer.
            GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Drawers, {EventArgs.Empty})
            Count("$40.00")
            ' Seen gathers any dialog text, so an empty list means neither count brought up a
            ' message.
            Assert.Empty(Seen)
            ' Closes the Cash Drawer screen so Make Deposit opens on top.
            Window.MainForm.DisplayStack.CloseScreen()

            ' Make Deposit, anyone's drawers, all ticked: both counts deposited.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Make Deposit"))
            Dim Deposit As Control = Window.TopScreen()
            Window.Watch(Sub()
                             ' The private menu item is read through its field and clicked, all
                             ' rows are ticked and Save is pressed, all inside one Watch.
                             DirectCast(Deposit.GetType.GetField("_mnuAnyoneCashDrawer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Deposit), MenuItem).PerformClick()
                             MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraCheckEditor)(Deposit, "chkCheckAll").Checked = True
                             MainWindowTests.Find(Of Button)(Deposit, "cmdSave").PerformClick()
                         End Sub)
            Assert.Empty(Seen)
            ' Each recorded add leads through its MoneyCountID to the count made for it. That
            ' count must be a cleared MoneyCount tied to a deposit.
            For Each AddID As Long In Adds
                Dim Found As New TransactionList
                Found.DBFind(True, TransactionList.DBFindEnum.TransactionByID, AddID)
                Found.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Found(0).MoneyCountID)
                Assert.Equal(Transaction.TransactionType.MoneyCount, Found(0).Type)
                Assert.True(Found(0).IsCleared)
                Assert.True(Found(0).DepositID > 0)
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            Globals.GlobalSettings.CashDrawer = Station
            If Window IsNot Nothing Then Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A drawer that took $60.00 counted at $59.50 on Banking › Cash Drawer, the mismatch answered
    ''' Yes: the count and its over/short entry are written and the drawer reads $0.00; Make
    ''' Deposit deposits the counted cash, so nothing stays in transit.
    ''' </summary>
    <Fact>
    Public Sub ADrawerCountedShortReadsNothingAndItsDepositTakesTheCountedCash()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Station As CashDrawer = Globals.GlobalSettings.CashDrawer
        Dim Drawer As CashDrawer = NewDrawer("SHORT " & Tag, False)
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As ScreenEntries = Nothing
        Try
            ' Making the drawer current before opening the resident puts the resident's 6000
            ' cents, shown as $60.00, into this drawer alone.
            Globals.GlobalSettings.CashDrawer = Drawer
            OpenSite.OpenEntity("CDS" & Tag, FinancialEntity.EntityGroupEnum.Resident, 6000)
            Window = New ScreenEntries
            Dim Messages As New List(Of String)
            ' Every dialog is answered Yes and its text is kept, which is how the mismatch prompt
            ' is detected.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Cash Drawer"))
            Dim Screen As ucCashDrawer = DirectCast(Window.TopScreen(), ucCashDrawer)
            Assert.Equal("$60.00", MainWindowTests.Find(Of Control)(Screen, "lblExpected").Text)
            Dim AddID As Long = CLng(MainWindowTests.Find(Of UltraGrid)(Screen, "gridTransactions").Rows.Cast(Of UltraGridRow).Single.Cells("TransactionID").Value)
            ' Counting 59.50 against the expected 60.00 is 0.50 short, which raises the mismatch
            ' prompt.
            MainWindowTests.Find(Of Control)(Screen, "txtCount").Text = "59.50"
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdCount").PerformClick())
            Assert.Contains(Messages, Function(m) m.Contains("does not match"))
            ' With the prompt answered Yes the count is still recorded, so nothing remains
            ' expected.
            Assert.Equal("$0.00", MainWindowTests.Find(Of Control)(Screen, "lblExpected").Text)
            Window.MainForm.DisplayStack.CloseScreen()
            Dim Found As New TransactionList
            Found.DBFind(True, TransactionList.DBFindEnum.TransactionByID, AddID)
            Dim CountID As Long = Found(0).MoneyCountID
            ' All transactions of the count are loaded, and exactly one must be the over/short
            ' entry, worth 6000 − 5950 = 50 cents.
            Found.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, CountID)
            Assert.Equal(50L, Found.Cast(Of Transaction).Single(Function(t) t.Type = Transaction.TransactionType.MoneyCountError).WriteAmount)

            ' Make Deposit, anyone's drawers, all ticked: the count deposited, nothing in transit.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Make Deposit"))
            Dim Deposit As Control = Window.TopScreen()
            Window.Watch(Sub()
                             DirectCast(Deposit.GetType.GetField("_mnuAnyoneCashDrawer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Deposit), MenuItem).PerformClick()
                             MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraCheckEditor)(Deposit, "chkCheckAll").Checked = True
                             MainWindowTests.Find(Of Button)(Deposit, "cmdSave").PerformClick()
                         End Sub)
            Found.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CountID)
            ' The count clears at the 5950 cents counted rather than the 6000 taken, and it must
            ' belong to a deposit.
            Assert.Equal(5950L, Found(0).ClrAmount)
            Assert.True(Found(0).DepositID > 0)
            Dim Banks As New BankAccountList
            Banks.DBFind(BankAccountList.DBFindEnum.ByID, Drawer.BankAccountID)
            ' The bank's accounts are loaded before reading cash in transit; a zero balance means
            ' the deposit took all of the counted cash.
            Banks(0).LoadAccounts()
            Assert.Equal(0L, Banks(0).CashInTransitAccount.Balance)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            Globals.GlobalSettings.CashDrawer = Station
            If Window IsNot Nothing Then Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Petty cash replenished with cash on Banking › Petty Cash, then counted on Petty Cash Count:
    ''' the count is saved and takes the receipt.
    ''' </summary>
    <Fact>
    Public Sub APettyCashCountIsSaved()
        Dim Drawer As CashDrawer = NewDrawer("PETTY " & Guid.NewGuid.ToString("N").Substring(0, 6), True)
        ' The user's petty cash drawer is pointed at the new drawer here and restored in Finally.
        Dim SavedPetty As Long = Globals.GlobalSettings.UserOptions.PettyCashDrawerID
        Globals.GlobalSettings.UserOptions.PettyCashDrawerID = Drawer.CashDrawerID
        Dim Window As New ScreenEntries
        Try
            Dim Messages As New List(Of String)
            ' The form's own amount and comment (Petty Cash's check has its own too).
            Dim Own = Function(f As Form, Name As String) f.GetType.GetField("_" & Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            ' Fill takes a comment and returns a dialog filler. The filler puts 3000 in the amount
            ' and the comment in the comment field, reaching the form's own fields by their names
            ' prefixed with an underscore.
            Dim Fill = Function(Comment As String) Sub(f As Form)
                                                       DirectCast(Own(f, "nmAmount"), ucIntegerEdit).Value = 3000
                                                       DirectCast(Own(f, "txtComment"), Control).Text = Comment
                                                   End Sub
            ' This handler serves only the replenish form; it is replaced by the count handler
            ' before the next menu is clicked.
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmPettyCash)(Fill("REPLENISH"), Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Petty Cash"))
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmPettyCashCount)(Fill("COUNTED"), Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Petty Cash Count"))
            Assert.Empty(Messages)
            Dim Found As New TransactionList
            ' Exactly one count must exist for the drawer, at the 3000 typed.
            Found.DBFind(True, TransactionList.DBFindEnum.PettyCashCounts, Drawer.CashDrawerID)
            Assert.Equal(3000L, Found.Cast(Of Transaction).Single.ClrAmount)
            ' Finding by the count's TransactionID as MoneyCountID returns what the count took,
            ' which must be a single petty cash receipt.
            Found.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, Found(0).TransactionID)
            Assert.Equal(Transaction.TransactionType.PettyCashReceipt, Found.Cast(Of Transaction).Single.Type)
        Finally
            Globals.GlobalSettings.UserOptions.PettyCashDrawerID = SavedPetty
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A fund group made on Funds › Edit Groups, two funds of it made on Edit Funds (New Fund, a
    ''' name, the group, Save), and Sweep lists them under their group.
    ''' </summary>
    <Fact>
    Public Sub TwoFundsMadeOnEditFundsWithAGroup()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim SavedSweep As Long = Globals.GlobalSettings.UserOptions.SweepEntityID
        ' A fresh fund becomes the sweep entity for this test, and the previous value is restored
        ' in Finally.
        Globals.GlobalSettings.UserOptions.SweepEntityID = OpenSite.OpenEntity("SWEPT" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID
        Dim Window As New ScreenEntries
        Try
            Dim Messages As New List(Of String)
            Window.OnDialog = ReportScreenTests.Record(Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Edit Groups"))
            ' Edit Groups opens as a form, so it is fetched from the open forms; Single fails if
            ' none or several are open.
            Dim Editor As frmEditFundGroups = Application.OpenForms.OfType(Of frmEditFundGroups).Single()
            MainWindowTests.Find(Of Button)(Editor, "cmdCreateGroup").PerformClick()
            MainWindowTests.Find(Of Control)(Editor, "txtGroupName").Text = "GROUP " & Tag
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Editor, "cmdSave").PerformClick())
            ' The saved group is read back by the name typed.
            Dim Group As FundGroup = FundGroup.GetFundGroupByName("GROUP " & Tag)

            ' Edit Funds: each fund made with New Fund, named, put in the group and saved.
            Dim Started As Boolean = False
            ' The handler may be called more than once for the fund editor. Started ensures the
            ' work is queued only once, and the handler returns True until that work sets
            ' Finished.
            Dim Finished As Boolean = False
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmFundEdit Then Return ReportScreenTests.Record(Messages)(f)
                                  If Not Started Then
                                      Started = True
                                      ' BeginInvoke queues the filling on the form's message loop,
                                      ' so it runs after the handler has returned rather than
                                      ' inside it.
                                      f.BeginInvoke(New Action(Sub()
                                                                   Try
                                                                       For Each Name As String In {"FUNDA" & Tag, "FUNDB" & Tag}
                                                                           MainWindowTests.Find(Of Button)(f, "cmdCreateNewUser").PerformClick()
                                                                           MainWindowTests.Find(Of Control)(f, "txtFundName").Text = Name
                                                                           Dim Choice As ComboBox = MainWindowTests.Find(Of ComboBox)(f, "ddlFundGroup")
                                                                           Choice.SelectedItem = Choice.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CInt(i.DataValue) = Group.FundGroupID)
                                                                           MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick()
                                                                       Next
                                                                   Catch ex As Exception
                                                                       Messages.Add(ex.Message)
                                                                   End Try
                                                                   ' Set after a failure too, so the handler's result
                                                                   ' turns False either way.
                                                                   Finished = True
                                                               End Sub))
                                  End If
                                  Return Not Finished
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Edit Funds"))
            Assert.Empty(Messages)
            ' The global site-fund list is searched for names that start with FUND and end with
            ' this run's tag.
            Dim Made As List(Of FinancialEntity) = Globals.GlobalSettings.SiteFunds.Cast(Of FinancialEntity).Where(Function(e) e.Name.EndsWith(Tag) AndAlso e.Name.StartsWith("FUND")).ToList
            Assert.Equal(2, Made.Count)
            Assert.All(Made, Sub(e) Assert.Equal(Group.FundGroupID, e.FundGroupID))

            ' Sweep lists the two under their group.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Sweep"))
            Dim Sweep As Control = Window.TopScreen()
            Dim Groups As ComboBox = MainWindowTests.Find(Of ComboBox)(Sweep, "ddlFundGroup")
            Groups.SelectedItem = Groups.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CInt(i.DataValue) = Group.FundGroupID)
            ' Both sides are sorted by entity ID, so the grid must show exactly these two funds,
            ' in any order.
            Assert.Equal(Made.Select(Function(e) e.EntityID).OrderBy(Function(i) i), MainWindowTests.Find(Of UltraGrid)(Sweep, "gridFunds").Rows.Cast(Of UltraGridRow).Select(Function(r) CLng(r.Cells("EntityID").Value)).OrderBy(Function(i) i))
            Assert.Empty(Messages)
        Finally
            Globals.GlobalSettings.UserOptions.SweepEntityID = SavedSweep
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Two settlements made on Banking › Settlement, each to the bank its resident now banks with,
    ''' on the check numbers the screen offers: each takes the next number of the From account;
    ''' Settlement History shows where each went, and its View shows the report from and to.
    ''' </summary>
    <Fact>
    Public Sub TwoSettlementsTakeTheirOwnCheckNumbersAndTheReportShowsFromAndTo()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim SavedSweep As Long = Globals.GlobalSettings.UserOptions.SweepEntityID
        Globals.GlobalSettings.UserOptions.SweepEntityID = OpenSite.OpenEntity("STF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID
        Dim Targets As New List(Of BankAccount)
        ' For each name, a bank account is made and a resident holding 1500 cents is pointed at it
        ' as primary bank, so each settlement has its own target.
        For Each Name As String In {"FIRST", "SECOND"}
            Dim Target As BankAccount = New BankAccountList().NewBankAccount
            Target.AccountName = Name & " BANK " & Tag
            Target.DBNew()
            Dim Resident As FinancialEntity = OpenSite.OpenEntity("ST" & Name & Tag, FinancialEntity.EntityGroupEnum.Resident, 1500)
            Resident.PrimaryBankAccountID = Target.BankAccountID
            Resident.DBUpdate()
            Targets.Add(Target)
        Next
        ' Reloaded so the new accounts are in the global list the screens read.
        Globals.GlobalSettings.LoadBankAccounts()
        ' The From account's name is taken from the site bank, for the report text checked at the
        ' end.
        Dim From As String = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, OpenSite.Bank.BankAccountID).AccountName
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Try
            Dim Seen As New List(Of String)
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement"))
            Dim Screen As ucSettlementCheck = DirectCast(Window.TopScreen(), ucSettlementCheck)
            Dim Numbers As New List(Of Long)
            For Each Target As BankAccount In Targets
                Window.Watch(Sub()
                                 ' Pumps the message queue ten times with 20 ms pauses, about 200
                                 ' ms in all, before the screen is touched.
                                 For i As Integer = 1 To 10
                                     Application.DoEvents()
                                     Threading.Thread.Sleep(20)
                                 Next
                                 Dim ToBank As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbToBankAccount")
                                 ' The index whose item holds the target's BankAccount is chosen;
                                 ' First throws if the target is not listed.
                                 ToBank.SelectedIndex = Enumerable.Range(0, ToBank.Items.Count).First(Function(i) CType(ToBank.Items(i).DataValue, BankAccount).BankAccountID = Target.BankAccountID)
                                 ' The change handler is called directly, since the index was set
                                 ' in code.
                                 Screen.cmbToBankAccount_SelectionChanged(ToBank, EventArgs.Empty)
                                 MainWindowTests.Find(Of CheckBox)(Screen, "chkSelectAll").Checked = True
                                 Dim Check As ucCheck = MainWindowTests.Find(Of ucCheck)(Screen, "UcCheck1")
                                 Check.PayTo = Target.AccountName
                                 Check.Amount = 1500
                                 ' The number the screen offers is recorded before Save uses it.
                                 Numbers.Add(Check.CheckNumber)
                                 MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick()
                             End Sub)
            Next
            Assert.Empty(Seen)
            ' The second settlement must take the next number after the first, for example 1041
            ' then 1042, and the bank's last check number must equal the second.
            Assert.Equal(Numbers(0) + 1, Numbers(1))
            Assert.Equal(CInt(Numbers(1)), OpenSite.Bank.LastCheckNumber)
            Window.MainForm.DisplayStack.CloseScreen()

            ' The history: each settlement to its bank; the first one's report from the drawer's bank to it.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement History"))
            Dim History As Control = Window.TopScreen()
            ' Only rows with the two recorded numbers are kept, sorted ascending, so row 0 is the
            ' first settlement and lines up with Targets(0).
            Dim Rows As List(Of UltraGridRow) = MainWindowTests.Find(Of UltraGrid)(History, "gridTransactions").Rows.Cast(Of UltraGridRow).Where(Function(r) Numbers.Contains(CLng(r.Cells("CheckNumber").Value))).OrderBy(Function(r) CLng(r.Cells("CheckNumber").Value)).ToList
            Assert.Equal(Targets.Select(Function(t) "To: " & t.AccountName), Rows.Select(Function(r) r.Cells("SourceDestination").Text))
            Rows(0).Selected = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(History, "cmdView").PerformClick())
            Assert.Empty(Seen)
            Dim Viewer As Control = Window.TopScreen()
            Assert.Contains("From " & From & " to " & Targets(0).AccountName, String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Viewer, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText())))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            Globals.GlobalSettings.UserOptions.SweepEntityID = SavedSweep
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A tag made on Tags › Edit Tags, a resident billed to the General Fund with it on the resident
    ''' screen's Billing, and Tag Remittance for the General Fund and the quarter holding the
    ''' payment: the tag is listed with its balance, and Save writes its remittance check, which
    ''' the payment then names.
    ''' </summary>
    <Fact>
    Public Sub TaggedPaymentsAreRemitted()
        Dim Tag As String = "TAG" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Single fails unless exactly one site fund is named General Fund.
        Dim General As FinancialEntity = Globals.GlobalSettings.SiteFunds.Cast(Of FinancialEntity).Single(Function(e) e.Name = "General Fund")
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("R" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Window As New ScreenEntries
        Try
            Dim Messages As New List(Of String)
            ' The tag form is filled with New, the name, the payee and the memo of the tag's
            ' checks, and is then saved by SaveDialog.
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmTagEdit)(Sub(f)
                                                                                       MainWindowTests.Find(Of Button)(f, "cmdCreateNewTag").PerformClick()
                                                                                       MainWindowTests.Find(Of Control)(f, "txtName").Text = Tag
                                                                                       MainWindowTests.Find(Of Control)(f, "lblCheckPaidTo").Text = "COUNTY TREASURER"
                                                                                       MainWindowTests.Find(Of Control)(f, "lblCheckMemo").Text = "FEES"
                                                                                   End Sub, Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Edit Tags"))
            Dim Tags As New TagList
            Tags.DBFind(TagList.DBFindEnum.ByName, Tag)
            Dim TagID As Integer = CInt(Tags(0).TagID)

            ' $4.00 billed to the General Fund under the tag.
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            ' The resident is loaded into the screen by invoking its private selection handler.
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmInmateBill)(Sub(f)
                                                                                          Dim Bill As ucBill = MainWindowTests.Find(Of ucBill)(f, "UcBill1")
                                                                                          ' The bill's private account handler is invoked to
                                                                                          ' make General the account paid.
                                                                                          GetType(ucBill).GetMethod("ucPayAccount_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bill, {General, True})
                                                                                          Dim Choice As ComboBox = MainWindowTests.Find(Of ComboBox)(Bill, "cmbTag")
                                                                                          ' Items with no DataValue are skipped before the
                                                                                          ' cast, so only real tags are compared by ID.
                                                                                          Choice.SelectedItem = Choice.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) i.DataValue IsNot Nothing AndAlso CInt(DirectCast(i.DataValue, libLockdown.Tag).TagID) = TagID)
                                                                                          ' 400 cents, the $4.00 that the remittance later
                                                                                          ' pays out.
                                                                                          f.Amount = 400
                                                                                          f.Comment = "Copies"
                                                                                      End Sub, Messages)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Billing"))
            Window.MainForm.DisplayStack.CloseScreen()
            Assert.Empty(Messages)

            ' Tag Remittance: the General Fund, this quarter; the tag's $4.00 remitted.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Tag Remittance"))
            Dim Remit As Control = Window.TopScreen()
            Window.Watch(Sub()
                             Dim Funds As ComboBox = MainWindowTests.Find(Of ComboBox)(Remit, "cmbFunds")
                             Funds.SelectedItem = Funds.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CLng(i.DataValue) = General.EntityID)
                             ' The quarter index comes from the month: (Month − 1) \ 3, so May
                             ' gives 4 \ 3 = 1, the second quarter, and December gives 3.
                             MainWindowTests.Find(Of ComboBox)(Remit, "cmbQuarter").SelectedIndex = (Date.Today.Month - 1) \ 3
                         End Sub)
            Dim Row As UltraGridRow = MainWindowTests.Find(Of UltraGrid)(Remit, "gridTags").Rows.Cast(Of UltraGridRow).Single(Function(r) CInt(r.Cells("TagID").Value) = TagID)
            ' The Balance column is in dollars, so the 400 cents billed read as 4.
            Assert.Equal(4D, CDec(Row.Cells("Balance").Value))
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Remit, "cmdSave").PerformClick())
            ' After Save the screen must have closed, leaving no top screen.
            Assert.Equal(Nothing, Window.TopScreen())

            Dim Paid As New TransactionList
            ' The range from today to tomorrow covers the payment made in this test.
            Paid.DBFind(True, TransactionList.DBFindEnum.LoadActiveValidTransactionsForSite, General.EntityID, Date.Today, Date.Today.AddDays(1))
            Dim Details As New TransactionDetailList
            ' The single bill payment carrying this tag is found, and its detail names the
            ' remittance transaction.
            Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Paid.Cast(Of Transaction).Single(Function(t) t.Tag = TagID AndAlso t.Type = Transaction.TransactionType.BillPayment).TransactionID)
            Paid.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Details(0).RemittanceTransID)
            Assert.Equal(Transaction.TransactionType.Check, Paid(0).Type)
            Assert.Equal(400L, Paid(0).WriteAmount)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Tag Remittance for a fund set to ignore insufficient funds on its checks, whose tagged $4.00
    ''' was partly paid out by a check: Save warns and writes the tag's remittance check.
    ''' </summary>
    <Fact>
    Public Sub TagRemittanceOfAFundIgnoringInsufficientFundsWritesTheCheck()
        Dim Tag As String = "TAG" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("TF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        ' The flag is saved and the site funds are reloaded, so the global fund list carries it.
        Fund.IgnoreNSFCheckDisburse = True
        Fund.DBUpdate()
        Globals.GlobalSettings.LoadSiteFunds()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("R" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1000)
        ' As on a site with no remittance yet (another remittance today would leave Save hidden).
        Dim SavedLast As Date = Globals.GlobalSettings.UserOptions.LastTagRemittance
        ' Set to an early value here and restored in Finally.
        Globals.GlobalSettings.UserOptions.LastTagRemittance = #1/1/1900#
        Dim Window As New ScreenEntries
        Try
            Dim Messages As New List(Of String)
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmTagEdit)(Sub(f)
                                                                                       MainWindowTests.Find(Of Button)(f, "cmdCreateNewTag").PerformClick()
                                                                                       MainWindowTests.Find(Of Control)(f, "txtName").Text = Tag
                                                                                       MainWindowTests.Find(Of Control)(f, "lblCheckPaidTo").Text = "COUNTY TREASURER"
                                                                                       MainWindowTests.Find(Of Control)(f, "lblCheckMemo").Text = "FEES"
                                                                                   End Sub, Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Edit Tags"))
            Dim Tags As New TagList
            Tags.DBFind(TagList.DBFindEnum.ByName, Tag)
            Dim TagID As Integer = CInt(Tags(0).TagID)

            ' $4.00 billed to the fund under the tag; $3.00 of it then paid out by check.
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmInmateBill)(Sub(f)
                                                                                          Dim Bill As ucBill = MainWindowTests.Find(Of ucBill)(f, "UcBill1")
                                                                                          GetType(ucBill).GetMethod("ucPayAccount_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bill, {Fund, True})
                                                                                          Dim Choice As ComboBox = MainWindowTests.Find(Of ComboBox)(Bill, "cmbTag")
                                                                                          Choice.SelectedItem = Choice.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) i.DataValue IsNot Nothing AndAlso CInt(DirectCast(i.DataValue, libLockdown.Tag).TagID) = TagID)
                                                                                          f.Amount = 400
                                                                                          f.Comment = "Copies"
                                                                                      End Sub, Messages)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Billing"))
            Window.MainForm.DisplayStack.CloseScreen()
            Assert.Empty(Messages)
            ' A check for 300 cents ($3.00) is drawn from the fund on a random number from 100000
            ' to 899999. The fund opened at 0, so after the $4.00 bill it holds $1.00, less than
            ' the tag's $4.00.
            Fund.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "REFUND", New Random().Next(100000, 900000), 300, "", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)

            ' Every dialog is answered Yes, which accepts the warning so Save goes on to write the
            ' check.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Tag Remittance"))
            Dim Remit As Control = Window.TopScreen()
            Window.Watch(Sub()
                             Dim Funds As ComboBox = MainWindowTests.Find(Of ComboBox)(Remit, "cmbFunds")
                             Funds.SelectedItem = Funds.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CLng(i.DataValue) = Fund.EntityID)
                             MainWindowTests.Find(Of ComboBox)(Remit, "cmbQuarter").SelectedIndex = (Date.Today.Month - 1) \ 3
                         End Sub)
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Remit, "cmdSave").PerformClick())
            Assert.Equal(Nothing, Window.TopScreen())

            Dim Paid As New TransactionList
            Paid.DBFind(True, TransactionList.DBFindEnum.LoadActiveValidTransactionsForSite, Fund.EntityID, Date.Today, Date.Today.AddDays(1))
            Dim Details As New TransactionDetailList
            Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Paid.Cast(Of Transaction).Single(Function(t) t.Tag = TagID AndAlso t.Type = Transaction.TransactionType.BillPayment).TransactionID)
            Paid.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Details(0).RemittanceTransID)
            ' The remittance check is still for the full 400 cents, even though the fund holds
            ' less.
            Assert.Equal(400L, Paid(0).WriteAmount)
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.LastTagRemittance = SavedLast
        End Try
    End Sub

End Class
