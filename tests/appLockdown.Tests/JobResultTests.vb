' Runs whole jobs through the program's screens and then reads the database to check what each job
' saved. Each test creates entities whose names carry a random tag, points the global user options
' it needs at them, and drives a screen. Screens are opened from a menu or the resident screen
' inside a ScreenEntries window, whose OnDialog callback fills, answers or records every modal
' dialog that appears. Options, the thread culture and temporary files are restored in Finally
' blocks because Globals.GlobalSettings is shared by every test in the "Program" collection.
' Handler calls private event handlers by name, Tick toggles grid check boxes with a simulated key
' press, and Dispose closes popups left over after each test.
Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Jobs run to their result through the screens: a bond paid from the resident screen's Bonds
''' tab, a group of residents released by one check to a payee, forfeited balances disbursed, a fund swept, a TRIP debt uncertified, card dialogs cancelled, PINs exported to the CTI mock, Syvonia inventory levels imported, dialogs that showed a message disposed.
''' </summary>
<Collection("Program")>
Public Class JobResultTests
    Implements IDisposable

    ''' <summary>
    ''' The fixture parameter lets xUnit hand this class the shared program fixture of the "Program"
    ''' collection; nothing in this class keeps it.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>The notices a test leaves open (receipts and reports that failed to print) are closed.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToArray copies the open popups first, because each Close removes a form from
        ' Application.OpenForms and changing that collection while it is enumerated would throw.
        For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
            Popup.Close()
        Next
    End Sub

    ''' <summary>
    ''' Calls a non-public instance method, looked up by name on Owner's runtime type, as if its
    ''' event fired. Without Args it passes (Owner, EventArgs.Empty) as the sender and event
    ''' arguments of a click handler. Callers pass their own array for handlers with other
    ''' parameters, for example {Resident, True}, or an empty array for a method that takes no
    ''' arguments. If no method of that name is found, GetMethod returns Nothing and the Invoke call
    ''' fails with a NullReferenceException.
    ''' </summary>
    Private Shared Sub Handler(ByVal Owner As Object, ByVal Name As String, Optional ByVal Args As Object() = Nothing)
        Try
            Owner.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Owner, If(Args, {Owner, EventArgs.Empty}))
        Catch ex As TargetInvocationException
            ' Reflection wraps anything the handler throws in a TargetInvocationException, so the
            ' inner exception is rethrown to show the test the screen's own error and message.
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Ticks the row's check box cell with the space bar, as a user does.</summary>
    Private Shared Sub Tick(ByVal Grid As UltraGrid, ByVal Row As UltraGridRow, ByVal Key As String)
        ' The assignment depends on UltraGrid converting to DataGridView, which gives access to
        ' the standard control's current cell and its protected key handlers.
        Dim View As DataGridView = Grid
        ' The UltraGridRow is found again by its Index, so this relies on both views listing the
        ' rows in the same order. Making the cell current is what lets the key press act on it.
        View.CurrentCell = View.Rows(Row.Index).Cells(Key)
        For Each Name As String In {"OnKeyDown", "OnKeyUp"}
            ' The methods are looked up on DataGridView itself rather than on the runtime type so
            ' that its protected OnKeyDown and OnKeyUp are found. Sending both halves of a Space
            ' press toggles the check box cell the same way a keyboard user would.
            GetType(DataGridView).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(View, {New KeyEventArgs(Keys.Space)})
        Next
    End Sub

    <Fact>
    Public Sub BondPaymentOnTheBondsTabPaysWhatTheBondOwes()
        ' Six uppercase hex characters from a new GUID go into every name and payee this test
        ' creates, so repeated runs against the same database never find each other's rows.
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As New FinancialEntity
        Agency.Name = "AGENCY " & Tag
        Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Agency.IsBondFund = True
        Agency.IsActive = True
        ' The agency is opened as an active site fund marked as a bond fund, so it can hold the
        ' resident's bond below.
        Agency.OpenEntity(Globals.GlobalSettings.Database, 0, Nothing, "", False, Now, Now, "", 0, 0, False)
        Globals.GlobalSettings.LoadPrimaryResidentRestrictions()
        ' The third argument of OpenSite.OpenEntity is the opening balance in cents. Other tests
        ' show this: opening balances of 1000 and 2000 come back as a 3000 check, and 10200 shows
        ' in a grid as 102.0.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("BPY" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        ' Creates a cash bond of 30000 cents, which is $300.00, held by the agency. BondID is the
        ' transaction that the grid row and the final assertion both look up.
        Dim BondID As Long = Resident.CreateBond(Nothing, Agency, 30000, Transaction.BondTypes.Cash, "", "C-" & Tag, "", "", "", "",
                                                  False, False, False, "", #1/1/1900#, "", 0, Now, Now, "", 0, 0, False, #1/1/1900#)
        ' The Bonds tab shows with the bond options; its total reads money in English (US).
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.BondOptionsEnabled
        ' The current culture is captured here so the Finally block can put it back.
        ' CurrentCulture belongs to the thread, and later tests on the same thread would otherwise
        ' keep en-US.
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Globals.GlobalSettings.UserOptions.BondOptionsEnabled = True
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            ' Invokes the find dropdown's selection handler with the resident, just as picking the
            ' resident in the dropdown would.
            Handler(Screen, "UcInmateFindDropdown1_InmateSelected", {Resident, True})
            Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = MainWindowTests.Find(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Bonds")
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridBonds")
            ' Single fails the test if the new bond is missing from the grid or appears twice. The
            ' selected row is the bond that Bond Payment acts on.
            Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = BondID).Selected = True
            ' Bond Payment takes the $300.00 the bond owes in cash.
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmAdd)(Sub(f)
                                                                                   ' Fills the payment dialog before
                                                                                   ' ResidentBillingScreenTests.SaveDialog saves it.
                                                                                   ' Dialogs that are not a frmAdd are noted in Seen,
                                                                                   ' which becomes the failure message.
                                                                                   Dim Entry As ucAdd = MainWindowTests.Find(Of ucAdd)(f, "UcAdd1")
                                                                                   ' 30000 cents is the whole bond, so after saving,
                                                                                   ' the bond's cleared amount should equal its full
                                                                                   ' amount.
                                                                                   Entry.Amount = 30000
                                                                                   Entry.Comment = "Bond payment"
                                                                               End Sub, Seen)
            ' Window.Watch runs the click while OnDialog handles each modal dialog it opens, so
            ' the click does not block the test.
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Bond Payment"))
        Finally
            ' The window is closed and the options are restored even when a step fails, so a
            ' failing test does not change the settings of the tests that run after it.
            Window.Close()
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            Globals.GlobalSettings.UserOptions.BondOptionsEnabled = Saved
        End Try
        Dim Bonds As New TransactionList
        ' The bond is read back from the database rather than taken from the screen, so the
        ' assertion checks what was actually saved.
        Bonds.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BondID)
        Assert.True(30000L = CLng(Bonds.Item(0).ClrAmount), String.Join(vbLf, Seen))
    End Sub

    <Fact>
    Public Sub ForfeitedBalancesAreDisbursedByOneCheckOfTheForfeitureFund()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FRF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Fund.CheckPayTo = "State Treasurer " & Tag
        Fund.DBUpdate()
        ' The site funds are reloaded after the fund's payee is saved, before any screen reads the
        ' global fund list.
        Globals.GlobalSettings.LoadSiteFunds()
        Dim First As FinancialEntity = OpenSite.OpenEntity("FFA" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Second As FinancialEntity = OpenSite.OpenEntity("FFB" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Saved As Long = Globals.GlobalSettings.UserOptions.ForfeitureEntityID
        ' The forfeiture option is pointed at this test's fund, so collections and the
        ' disbursement check both go through it. The old value is put back in Finally.
        Globals.GlobalSettings.UserOptions.ForfeitureEntityID = Fund.EntityID
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            ' Forfeiture Collection of both residents' balances, answered Yes.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Forfeiture Collection"))
            ' DirectCast throws if the menu left any other screen on top, which stops the test at
            ' this point instead of in a later step.
            Dim Collection As ucResidentForfeiture = DirectCast(Window.TopScreen(), ucResidentForfeiture)
            For Each Resident As FinancialEntity In {First, Second}
                Handler(Collection, "UcAccountFind1_ResidentSelected", {Resident, True})
            Next
            ' OrElse tries AnswerYes first. Any dialog that AnswerYes does not handle falls
            ' through to Record, which notes it in Seen.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Seen) OrElse ReportScreenTests.Record(Seen)(f)
            Window.Watch(Sub() Handler(Collection, "cmdSave_Click"))
            ' After the confirmed collection, the second resident's 2000-cent balance must be
            ' zero.
            Assert.Equal(0L, CLng(Second.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))

            ' Forfeiture Disbursement: both forfeitures included and paid by one check, not printed.
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Forfeiture Disbursement"))
            Dim Disbursement As ucAccountForfeitureDisbursement = DirectCast(Window.TopScreen(), ucAccountForfeitureDisbursement)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Disbursement, "gridTransactions")
            ' Only the rows of this test's two residents are ticked. The grid can also list
            ' forfeitures that other tests left behind, and those must stay out of this check.
            For Each Row As UltraGridRow In Grid.Rows.Cast(Of UltraGridRow).Where(Function(r) {First.EntityID, Second.EntityID}.Contains(CLng(r.Cells("PrimaryEntityID").Value)))
                Tick(Grid, Row, "Include")
            Next
            ' Find returns a plain Control, so Checked is set through a late-bound call on Object.
            ' Clearing it means the check is saved without printing.
            CType(MainWindowTests.Find(Of Control)(Disbursement, "chkPrintCheck"), Object).Checked = False
            MainWindowTests.Find(Of Control)(Disbursement, "txtComment").Text = "Abandoned accounts"
            ' A check number no other test wrote (those writing checks by number leave the last one behind).
            MainWindowTests.Find(Of Control)(Disbursement, "txtCheckNumber").Text = CStr(New Random().Next(100000, 900000))
            ' Saving runs inside Watch so that dialogs raised while the check is written are
            ' recorded in Seen and do not block the test.
            Window.Watch(Sub() Handler(Disbursement, "cmdSave_Click"))
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.ForfeitureEntityID = Saved
        End Try
        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Fund.EntityID)
        ' The filter keeps only Check transactions among the fund's rows. SingleOrDefault then
        ' yields Nothing when no check exists, which the next assertion reports with Seen.
        Checks.ActivateFilter("TransactionType = " & CInt(Transaction.TransactionType.Check), "", DataViewRowState.CurrentRows)
        Dim Check As Transaction = Checks.Cast(Of Transaction).SingleOrDefault()
        Assert.True(Check IsNot Nothing, String.Join(vbLf, Seen))
        ' 3000 is 1000 + 2000, the two forfeited balances paid together by one check.
        Assert.Equal(3000L, CLng(Check.WriteAmount))
        Assert.Equal("State Treasurer " & Tag, Check.PayableTo)
    End Sub

    <Fact>
    Public Sub FundSweepMovesATickedFundsBalanceToTheSweepFund()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim SweepFund As FinancialEntity = OpenSite.OpenEntity("SWP" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("SWF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("SWR" & Tag, FinancialEntity.EntityGroupEnum.Resident, 10200)
        ' Billing moves all 10200 cents from the resident to the fund, so the fund has a balance
        ' for the sweep to move.
        Resident.BillInternal(Nothing, Fund, 10200, "Commissary", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Dim Saved As Long = Globals.GlobalSettings.UserOptions.SweepEntityID
        ' The sweep fund option decides where swept balances go. It is restored in Finally.
        Globals.GlobalSettings.UserOptions.SweepEntityID = SweepFund.EntityID
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Sweep"))
            Dim Screen As ucFundSweep = DirectCast(Window.TopScreen(), ucFundSweep)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridFunds")
            Dim Row As UltraGridRow = Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("EntityID").Value) = Fund.EntityID)
            ' The grid shows the balance in dollars: 10200 cents appear as 102.0. This confirms
            ' the row holds the billed amount before the row is ticked.
            Assert.Equal(102.0, CDbl(Row.Cells("Balance").Value))
            Tick(Grid, Row, "Include")
            MainWindowTests.Find(Of Control)(Screen, "txtComment").Text = "Month end"
            Window.Watch(Sub() Handler(Screen, "cmdSave_Click"))
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.SweepEntityID = Saved
        End Try
        ' After the sweep, the ticked fund holds nothing and the sweep fund holds exactly the
        ' 10200 cents it took.
        Assert.True(0 = Fund.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID), String.Join(vbLf, Seen))
        Assert.Equal(10200, SweepFund.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
    End Sub

    <Fact>
    Public Sub UncertifyDebtClearsTheDebtNumberOfTheDebtAndItsTransfer()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("UDF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim TRIPFund As FinancialEntity = OpenSite.OpenEntity("TRP" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("UDR" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        ' A $40.00 debt sent to the TRIP fund, then certified as Certify TRIP Debt numbers it: on
        ' the new debt and on its transfer.
        Dim Bills As New TransactionList
        ' BillInternal returns the new bill's transaction ID, and that ID is used to load the bill
        ' as a Transaction object.
        Bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Resident.BillInternal(Nothing, Fund, 4000, "Medical", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now))
        Dim Bill As Transaction = Bills.Item(0)
        Dim Transfer As New TransactionList
        ' TRIPDebtTransfer returns the ID of the transfer to the TRIP fund.
        Transfer.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Bill.TRIPDebtTransfer(Nothing, Bill, TRIPFund, "", Date.Now, Date.Now, ""))
        Dim Debts As New TransactionList
        ' The debt created by the transfer is found as a child bill of the transfer.
        Debts.DBFind(True, TransactionList.DBFindEnum.ChildBills, Transfer.Item(0).TransactionID)
        Dim Debt As Transaction = Debts.Item(0)
        Bill.CertifyTRIPDebt(Transfer.Item(0), "7741" & Tag.Length)
        ' Both the transfer and the debt are given the same debt number, matching what Certify
        ' TRIP Debt does, so uncertifying has to clear two records.
        Bill.CertifyTRIPDebt(Debt, "7741" & Tag.Length)

        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Handler(Screen, "UcInmateFindDropdown1_InmateSelected", {Resident, True})
            ' Calls DisplayDebt with no arguments so that gridDebt is filled for the selected
            ' resident.
            Handler(Screen, "DisplayDebt", {})
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridDebt")
            ' Single makes sure exactly one row belongs to this debt. Selecting that row is what
            ' UncertifyDebt acts on.
            Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = Debt.TransactionID).Selected = True
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "UncertifyDebt"))
        Finally
            Window.Close()
        End Try
        Dim Details As New TransactionDetailList
        Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Transfer.Item(0).TransactionID)
        ' The second search passes False, and the expected count of two shows that its rows are
        ' added to those of the first search.
        Details.DBFind(False, TransactionDetailList.DBFindEnum.ByTransactionID, Debt.TransactionID)
        Assert.Equal(2, Details.Count)
        ' The test passes only if every detail row of both the transfer and the debt has an empty
        ' DebtNumber.
        Assert.True(Details.Cast(Of TransactionDetail).All(Function(d) d.DebtNumber = ""), String.Join(vbLf, Seen))
    End Sub

    <Fact>
    Public Sub StoreCardAndAssignSmartCardCancelledLeaveTheResidentScreenWorking()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("STC" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Resident.SocialSecurityID = "123456789"
        Resident.DBUpdate()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Handler(Screen, "UcInmateFindDropdown1_InmateSelected", {Resident, True})
            ' Each dialog is closed unused, as a user cancels it, before the Property tab was opened.
            For Each Key As String In {"Store Card", "Assign Smart Card"}
                ' Watch returns once the dialog is dismissed. Record notes each form's name in
                ' Seen, so both cards dialogs leave an entry.
                Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), Key))
            Next
        Finally
            Window.Close()
        End Try
        ' Distinct keeps the order of first appearance, so the two dialogs must have opened in the
        ' order they were clicked.
        Assert.Equal({"frmDebitStoreSwipe", "frmResidentSmartCard"}, Seen.Where(Function(d) d.StartsWith("frm")).Distinct())
        ' Any entry that does not start with "frm", such as a message box, means cancelling a
        ' dialog produced a message, and the test fails.
        Assert.True(Seen.All(Function(d) d.StartsWith("frm")), String.Join(vbLf, Seen))
    End Sub

    <Fact>
    Public Sub ExportPINsSynchronizesTheResidentsWithTheCTIMock()
        ' Creating a resident here ensures at least one account exists to be synchronized.
        OpenSite.OpenEntity("PIN" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' A new folder with a unique name receives the event log files, so reading it back finds
        ' only this run's log.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "lockdown-log-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        ' The CTI phone interface with the program's vendor mocks; the event log kept in files.
        With Globals.GlobalSettings.UserOptions
            .CTIDebitInterfaceEnabled = True
            .EnableLocalDebitTimeMockups = True
            .LogEventsInsteadOfEventViewer = True
            ' With these options set, the export writes its results into the files in this folder
            ' instead of the event viewer, where the test can read them.
            .LogEventFolder = Folder
        End With
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Export PINs"))
        Finally
            Window.Close()
            With Globals.GlobalSettings.UserOptions
                .CTIDebitInterfaceEnabled = False
                .EnableLocalDebitTimeMockups = False
                .LogEventsInsteadOfEventViewer = False
            End With
        End Try
        ' All log files are joined into one string, so the pattern can match whichever file the
        ' message landed in.
        Dim Log As String = String.Join(vbLf, Directory.GetFiles(Folder).Select(Function(f) File.ReadAllText(f)))
        Directory.Delete(Folder, True)
        Assert.Contains("MessageBoxForm [Export Complete]", Seen)
        ' The pattern requires a count of at least one with no leading zero, so an export that
        ' synchronized nothing does not pass.
        Assert.Matches("CTI Interface: [1-9][0-9]* accounts successfully synchronized", Log)
    End Sub

    <Fact>
    Public Sub SyvoniaInventoryImportAdjustsTheLevelsForTheOptionsSyvoniaFormat()
        Dim Soap As New Product
        Soap.ShortDescription = "SYVONIA SOAP"
        ' The order code comes from CommissaryCycleTests.FreeCode. The import file refers to the
        ' product by this code.
        Soap.OrderCode = CommissaryCycleTests.FreeCode(1)
        Soap.IsActive = True
        Soap.DBNew()
        Globals.GlobalSettings.LoadCustomerSites()
        ' The customer sites and inventory locations are reloaded after the product is created,
        ' before the import reads the global lists.
        Globals.GlobalSettings.LoadInventoryLocations()
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "inventory" & Guid.NewGuid.ToString("N") & ".csv")
        ' One CSV line holds the product's order code and a quantity of 7. The last assertion
        ' reads that quantity back as stock on hand.
        File.WriteAllText(FileName, Soap.OrderCode & ",7,1.25" & vbCrLf)
        ' The export format the options' Syvonia item saves; the adjustment only (no price or
        ' product changes) and the program's own file dialog.
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        ' The current export format is saved here so the Finally block can restore it after the
        ' test changes it.
        Dim Format As TFOrderIO.OrderFormatEnum = Options.DefaultExportFormat
        Options.DefaultExportFormat = TFOrderIO.OrderFormatEnum.stdSyvoniaFormat
        Options.UnionInventoryImport = True
        Options.UseSecureFileDialog = True
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Window.OnDialog = Function(f As Form)
                                  ' Forms other than the secure file explorer are recorded in
                                  ' Seen. Only the file dialog is answered.
                                  If Not TypeOf f Is frmSecureFileExplorer Then Return ReportScreenTests.Record(Seen)(f)
                                  DirectCast(f, frmSecureFileExplorer).SelectedPath = FileName
                                  ' Setting DialogResult to OK closes the modal explorer and
                                  ' returns the chosen path to the import as if the user had
                                  ' confirmed it.
                                  f.DialogResult = DialogResult.OK
                                  Return True
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "SyvoniaInventoryImport"))
        Finally
            Window.Close()
            Options.DefaultExportFormat = Format
            Options.UnionInventoryImport = False
            Options.UseSecureFileDialog = False
            File.Delete(FileName)
        End Try
        ' Exactly one message may appear, and it must be the success notice. Any extra or error
        ' message fails the test.
        Assert.Equal({"MessageBoxForm [Inventory Levels Imported.]"}, Seen)
        ' The quantity on hand is counted over all global inventory locations and should equal the
        ' 7 from the file.
        Assert.Equal(7.0, CDbl(Soap.GetQtyOnHand(Nothing, Globals.GlobalSettings.InventoryLocations, Date.Now, True)))
    End Sub

    ''' <summary>
    ''' Under Mono a message box shown over a dialog stays owned by it; the dialog left to the
    ''' finalizer then lays itself out on the finalizer thread with fonts already finalized, and
    ''' the process ends. Users, the resident screen's Receive Money, a new recurring payment and a
    ''' released resident's new payment plan each show one (saving nothing) and are closed; the
    ''' collections after them leave the program running.
    ''' </summary>
    <Fact>
    Public Sub DialogsThatShowedAMessageAreNotLeftToTheFinalizer()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("FIN" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1000)
        ' The released resident is billed 4000 cents and then closed. This closed resident with a
        ' balance is the case the payment plan steps below open their dialogs on.
        Dim Released As FinancialEntity = OpenSite.OpenEntity("FIP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FIF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Released.BillInternal(Nothing, Fund, 4000, "Medical", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Released.CloseEntity()
        ' The main window is opened directly rather than through ScreenEntries. Dialogs are
        ' instead handled by the timer below, which presses their buttons.
        Dim MainForm As Form1 = OptionsScreensTests.OpenMainWindow()
        Dim Seen As New List(Of String)
        ' On the dialog on top, Save (New on the plan tasks) is pressed once; its message is
        ' answered, then the dialog is closed. Pressed dialogs are noted without keeping them.
        Dim Pressed As New Runtime.CompilerServices.ConditionalWeakTable(Of Form, Object)
        ' A Windows Forms timer raises Tick on the UI thread, including while a modal dialog runs
        ' its own message loop. That lets the handler reach dialogs that block the steps below.
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   ' Takes the last visible modal form that is neither the main
                                   ' window nor the fade overlay. That is the dialog currently on
                                   ' top.
                                   Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o IsNot MainForm AndAlso o.Visible AndAlso o.Modal AndAlso Not TypeOf o Is frmFade)
                                   Dim Mark As Object = Nothing
                                   If f Is Nothing Then
                                   ElseIf f.GetType.Name = "MessageBoxForm" Then
                                       ' A message box's text is recorded in Seen, and closing the
                                       ' box answers it.
                                       Seen.Add(f.Text)
                                       f.Close()
                                   ElseIf Not Pressed.TryGetValue(f, Mark) Then
                                       ' The dialog is noted before its button is pressed. On a
                                       ' later tick it then goes to the Else branch and is closed
                                       ' instead of being pressed again.
                                       Pressed.Add(f, Nothing)
                                       Dim Press As Button = MainWindowTests.Find(Of Button)(f, If(TypeOf f Is frmPaymentPlanTasks, "cmdNew", "cmdSave"))
                                       ' BeginInvoke delays the click until this Tick handler has
                                       ' returned. The click then runs in the dialog's own message
                                       ' loop instead of inside the timer callback, where a
                                       ' message box would block the timer.
                                       f.BeginInvoke(New Action(AddressOf Press.PerformClick))
                                   Else
                                       ' A dialog already pressed and still open has shown its
                                       ' message, so it is closed without saving.
                                       f.Close()
                                   End If
                               End Sub
        Watch.Start()
        Try
            ReportScreenTests.ClickMenu(MainForm, "Users")
            ' Each of these calls blocks while its modal dialog is open and returns after the
            ' timer closes it.
            MainForm.InmateAdd(Resident, True, Nothing, False, False, True, frmAdd.PaymentTasks.Deposit)
            ScreenEntries.ClickItem(MainForm, MainWindowTests.Find(Of UltraExplorerBar)(MainForm, "UltraExplorerBar1"), "EditInmate")
            Dim Screen As ucInmate = MainForm.Controls.Find("MainPanel", True).Single().Controls.OfType(Of ucInmate).Single()
            Handler(Screen, "UcInmateFindDropdown1_InmateSelected", {Released, True})
            Dim Tasks As UltraExplorerBar = MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1")
            ScreenEntries.ClickItem(Screen, Tasks, "Payments")
            MainWindowTests.Find(Of Button)(Screen, "cmdNewPayment").PerformClick()
            ScreenEntries.ClickItem(Screen, Tasks, "Plan Agreement Form")
            ' The resident screen is closed before collecting, so nothing the screen holds keeps
            ' the dialogs alive.
            MainForm.DisplayStack.CloseScreen()
            For i As Integer = 1 To 3
                GC.Collect()
                ' Three rounds of collection, finalizers and message processing give any dialog
                ' left undisposed the chance to be finalized while the test is still running.
                GC.WaitForPendingFinalizers()
                Application.DoEvents()
            Next
        Finally
            ' The timer is stopped before the main window closes, so it does not act on forms
            ' during shutdown.
            Watch.Stop()
            OptionsScreensTests.CloseMainWindow(MainForm)
        End Try
        ' One message is expected for each dialog, in the order the steps opened them.
        Assert.Equal({"No User to Save", "No Amount", "No Fund Selected", "Invalid Data", "Missing/Invalid Data"}, Seen)
    End Sub

    <Fact>
    Public Sub ReleaseGroupByCheckPaysThePayeeOneCheckAndClosesTheResidents()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("GRP" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim First As FinancialEntity = OpenSite.OpenEntity("RGA" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1500)
        Dim Second As FinancialEntity = OpenSite.OpenEntity("RGB" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2500)
        Dim Saved As Long = Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID
        ' The release group fund option points at this test's fund, so the release check is
        ' written from it. The old value is restored in Finally.
        Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID = Fund.EntityID
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Release Group"))
            Dim Screen As ucReleaseGroup2 = DirectCast(Window.TopScreen(), ucReleaseGroup2)
            For Each Resident As FinancialEntity In {First, Second}
                ' Each resident is added to the group through the account finder's selection
                ' handler.
                Handler(Screen, "UcAccountFind1_AccountSelected", {Resident, True})
            Next
            Dim Check As ucCheck = MainWindowTests.Find(Of ucCheck)(Screen, "UcCheck1")
            Check.PayTo = "County Court " & Tag
            ' A random six-digit check number keeps this check from colliding with numbers other
            ' tests have written.
            Check.CheckNumber = New Random().Next(100000, 900000)
            ' 4000 is 1500 + 2500, the two residents' balances, so one check pays out all of the
            ' group's money.
            Check.Amount = 4000
            Check.PrintCheck = False
            Window.Watch(Sub() Handler(Screen, "cmdRelease_Click"))
            ' This assertion stays inside the Try block so it runs before the window closes. Seen
            ' is already complete by this point.
            Assert.Contains("MessageBoxForm [Residents successfully released]", Seen)
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID = Saved
        End Try
        ' Both residents are closed at nothing; the fund wrote the payee one check of $40.00.
        For Each Resident As FinancialEntity In {First, Second}
            Dim Found As New FinancialEntityList
            Found.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
            ' Each resident is read again from the database and must now be inactive and hold a
            ' zero balance.
            Assert.False(Found.Item(0).IsActive)
            Assert.Equal(0L, CLng(Found.Item(0).GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
        Next
        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Fund.EntityID)
        Checks.ActivateFilter("TransactionType = " & CInt(Transaction.TransactionType.Check), "", DataViewRowState.CurrentRows)
        ' Single requires exactly one check from the fund, and its amount must be the 4000-cent
        ' group total.
        Assert.Equal(4000L, CLng(Checks.Cast(Of Transaction).Single().WriteAmount))
    End Sub

    <Fact>
    Public Sub ReleaseGroupWhoseSavingsDrawerIsGoneSaysSoAndLeavesTheResidentOpen()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("GRS" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RGS" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1500)
        Dim SavedFund As Long = Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID
        ' The current savings cash drawer option is saved here so it can be restored in Finally.
        Dim SavedDrawer As Long = Globals.GlobalSettings.UserOptions.SavingsCashDrawerID
        Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID = Fund.EntityID
        ' The savings drawer option names a drawer that no longer exists.
        Globals.GlobalSettings.UserOptions.SavingsCashDrawerID = 999999
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Release Group"))
            Dim Screen As ucReleaseGroup2 = DirectCast(Window.TopScreen(), ucReleaseGroup2)
            Handler(Screen, "UcAccountFind1_AccountSelected", {Resident, True})
            Dim Check As ucCheck = MainWindowTests.Find(Of ucCheck)(Screen, "UcCheck1")
            Check.PayTo = "County Court " & Tag
            Check.CheckNumber = New Random().Next(100000, 900000)
            ' The check amount equals the resident's whole 1500-cent balance, so the release fails
            ' only because of the drawer.
            Check.Amount = 1500
            Check.PrintCheck = False
            Window.Watch(Sub() Handler(Screen, "cmdRelease_Click"))
            ' The missing drawer has to be reported with this exact message.
            Assert.Contains("MessageBoxForm [Could not find savings cash drawer.]", Seen)
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID = SavedFund
            Globals.GlobalSettings.UserOptions.SavingsCashDrawerID = SavedDrawer
        End Try
        Dim Found As New FinancialEntityList
        Found.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        ' The resident stays active and keeps all 1500 cents, which shows the failed release
        ' changed nothing.
        Assert.True(Found.Item(0).IsActive)
        Assert.Equal(1500L, CLng(Found.Item(0).GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
    End Sub

End Class
