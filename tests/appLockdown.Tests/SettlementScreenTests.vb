' Three UI tests drive the settlement screens through ScreenEntries: each opens Banking ›
' Settlement by its menu key, picks the To bank account in the combo, ticks Select All and then
' checks database balances, grids, viewer text or labels. Shared UserOptions (sweep fund, savings
' switch, ACH settings) and the thread culture are changed before the main window is made and
' restored in each Finally, so the next test in the Program collection sees the old values.
' OnDialog decides what happens to each modal dialog: Record only lists it in Seen, AnswerYes
' answers it, and SaveDialog fills the receive dialog. Amounts are in cents: 2000 is $20.00.
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Banking › Settlement, opened through Form1's own handler, settles a resident's balance held in
''' the drawer's bank account to the bank account the resident now banks with: the check is made
''' and printed, the resident is at 0, and the settlement waits on Banking › Receive Settlement;
''' received, it and its receipt are listed on Banking › Settlement History.
''' </summary>
<Collection("Program")>
Public Class SettlementScreenTests

    ''' <summary>
    ''' The fixture is taken only so xUnit shares the running program across the Program collection;
    ''' nothing is kept from it.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ASettlementMadeOnTheScreenIsReceivedAndInTheHistory()
        ' The resident opens with 2000, the $20.00 the check later settles; the random tag keeps
        ' names apart between runs on the same database.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("STL" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("SWP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Banks As New BankAccountList
        Dim Target As BankAccount = Banks.NewBankAccount
        Target.AccountName = "NEW " & Resident.Name
        Target.DBNew()
        ' The bank list is reloaded so that the new account appears in the screen's To bank
        ' account combo.
        Globals.GlobalSettings.LoadBankAccounts()
        ' The screen settles to the bank the resident banks with, so this must be saved before
        ' Settlement opens.
        Resident.PrimaryBankAccountID = Target.BankAccountID
        Resident.DBUpdate()
        Dim SavedSweep As Long = Globals.GlobalSettings.UserOptions.SweepEntityID
        ' The sweep fund becomes the new empty fund for this test; the old one is put back in
        ' Finally.
        Globals.GlobalSettings.UserOptions.SweepEntityID = Fund.EntityID
        ' The drawer's bank account holds the resident's money; balances and the history's "From:"
        ' text are read against it.
        Dim Bank As Integer = CInt(Globals.GlobalSettings.CashDrawer.BankAccountID)
        ' The check number is later the only key to this settlement's row on Receive Settlement,
        ' where Single needs exactly one match.
        Dim CheckNumber As Integer = New Random().Next(60000, 69999)
        ' The grid's amounts read back as "$ 20.00" texts, as the program started in English (US) reads them.
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Try
            Dim Seen As New List(Of String)
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement"))
            Dim Screen As ucSettlementCheck = DirectCast(Window.TopScreen(), ucSettlementCheck)
            ' The settlement to the resident's new bank, the resident included, on a check of $20.00.
            Window.Watch(Sub()
                             ' Messages are pumped for about 200 ms so the screen has loaded its
                             ' combo and grid before the test reads them.
                             For i As Integer = 1 To 10
                                 Application.DoEvents()
                                 Threading.Thread.Sleep(20)
                             Next
                             Dim ToBank As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbToBankAccount")
                             ' First throws if the new account is not among the combo's items,
                             ' which would mean the bank list reload above did not reach the
                             ' screen.
                             ToBank.SelectedIndex = Enumerable.Range(0, ToBank.Items.Count).First(Function(i) CType(ToBank.Items(i).DataValue, BankAccount).BankAccountID = Target.BankAccountID)
                             ' The SelectionChanged handler is called directly so the screen's
                             ' response to the chosen account runs before Select All is ticked.
                             Screen.cmbToBankAccount_SelectionChanged(ToBank, EventArgs.Empty)
                             MainWindowTests.Find(Of CheckBox)(Screen, "chkSelectAll").Checked = True
                             Dim Check As ucCheck = MainWindowTests.Find(Of ucCheck)(Screen, "UcCheck1")
                             Check.PayTo = "NEW BANK"
                             ' 2000 is the resident's whole $20.00, so after saving the resident
                             ' is expected at 0.
                             Check.Amount = 2000
                             Check.CheckNumber = CheckNumber
                             ' The save runs inside Watch, so any dialog it raises lands in Seen
                             ' and the next assert fails.
                             MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick()
                         End Sub)
            Assert.Empty(Seen)
            Assert.Equal(0, Resident.GetPrimaryAccountBalance(Bank))
            ' The screen is closed so that TopScreen finds the next screen opened, not this one.
            Window.MainForm.DisplayStack.CloseScreen()

            ' Received by its check number through the receive dialog: the settlement's amount.
            Dim SettlementID As Long
            Dim Messages As New List(Of String)
            ' When the receive dialog shows, its check number box is filled with this settlement's
            ' check number before it is saved; its messages are gathered in Messages.
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmReceiveSettlementCheck)(Sub(f) MainWindowTests.Find(Of Control)(f, "txtCheckNumber").Text = CheckNumber.ToString, Messages)
            Window.Watch(Sub()
                             ReportScreenTests.ClickMenu(Window.MainForm, "Receive Settlement")
                             Dim Receive As Control = Window.TopScreen()
                             Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Receive, "gridTransactions")
                             ' Only the row whose ExCheck equals this test's check number is
                             ' picked; Single fails on none or on a duplicate.
                             Dim Row As UltraGridRow = Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("ExCheck").Value) = CheckNumber)
                             ' The transaction ID is kept to find the receipt and the history row
                             ' afterwards.
                             SettlementID = CLng(Row.Cells("TransactionID").Value)
                             Row.Selected = True
                             MainWindowTests.Find(Of Button)(Receive, "cmdSave").PerformClick()
                         End Sub)
            Assert.Contains("Settlement Received.", Messages)
            Dim Receipts As New TransactionList
            ' The receipt is looked up as a child transaction of the settlement; Single below
            ' requires exactly one of type SettlementReceipt.
            Receipts.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, SettlementID)
            Dim Receipt As Transaction = Receipts.Cast(Of Transaction).Single(Function(t) t.Type = Transaction.TransactionType.SettlementReceipt)
            ' The receipt carries the full 2000, the $20.00 written on the check.
            Assert.Equal(2000, Receipt.WriteAmount)
            Window.MainForm.DisplayStack.CloseScreen()

            ' The history lists both, the receipt from the drawer's bank.
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement History"))
            Assert.Empty(Seen)
            Dim History As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Window.TopScreen(), "gridTransactions")
            ' Hidden rows are dropped so that only what the history grid shows counts.
            Dim Listed As List(Of UltraGridRow) = History.Rows.Cast(Of UltraGridRow).Where(Function(r) Not r.Hidden).ToList
            Assert.Contains(Listed, Function(r) CLng(r.Cells("TransactionID").Value) = SettlementID)
            ' The receipt row must name the drawer's bank, looked up by the same Bank ID the
            ' resident's money was read from.
            Assert.Equal("From: " & Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Bank).AccountName, Listed.Single(Function(r) CLng(r.Cells("TransactionID").Value) = Receipt.TransactionID).Cells("SourceDestination").Text)
        Finally
            ' Culture and sweep fund are restored even when an assert failed, before the window is
            ' put away.
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            Globals.GlobalSettings.UserOptions.SweepEntityID = SavedSweep
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Two residents settled on one check to the bank one banks with and the other saves at: $22.00
    ''' of the first one's balance, $8.40 of the other one's savings. Settlement History's View
    ''' prints each one's amounts and their totals; the settlement voided there gives both their
    ''' money back. Settled by ACH instead, its void is refused and they stay settled.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub TheSettlementReportPrintsEachResidentsAmountsAndAVoidGivesThemBack(ByVal Ach As Boolean)
        ' Both theory cases make their own bank account, residents and fund under a fresh tag, so
        ' the ACH case never sees the other case's settlement.
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Bank As Integer = CInt(Globals.GlobalSettings.CashDrawer.BankAccountID)
        Dim Target As BankAccount = New BankAccountList().NewBankAccount
        Target.AccountName = "SETTLED " & Tag
        Target.DBNew()
        Globals.GlobalSettings.LoadBankAccounts()
        ' The first resident opens with 2200 ($22.00), the second with 1840 ($18.40).
        Dim Residents As FinancialEntity() = {OpenSite.OpenEntity("STA" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2200), OpenSite.OpenEntity("STB" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1840)}
        ' 840 moves into the second resident's savings at the drawer's bank: that resident then
        ' has 1000 in the primary balance and 840 in savings.
        Residents(1).TransferToSavings(Globals.GlobalSettings.Database, Nothing, 840, "SAVINGS", False, Now, Now, "", 0, 0, Bank, False, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)
        Residents(0).PrimaryBankAccountID = Target.BankAccountID
        ' The first resident banks with the target and the second only saves there, so the
        ' settlement takes $22.00 of one's balance and $8.40 of the other's savings.
        Residents(1).PrimarySavingsBankAccountID = Target.BankAccountID
        For Each r As FinancialEntity In Residents
            r.DBUpdate()
        Next
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SavedSweep As Long = Options.SweepEntityID
        Dim SavedSavings As Boolean = Options.SavingsAccountsEnabled
        Dim SavedAch As Boolean = Options.SettlementUseAchSettlements
        Dim SavedAchFund As Long = Options.SettlementAchFundIdDefault
        Options.SweepEntityID = OpenSite.OpenEntity("STF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID
        Options.SavingsAccountsEnabled = True
        ' The new sweep fund also serves as the default ACH fund, so the ACH case settles through
        ' it.
        Options.SettlementAchFundIdDefault = Options.SweepEntityID
        Options.SettlementUseAchSettlements = Ach
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Try
            Dim Seen As New List(Of String)
            ' Confirmations are answered Yes and their texts recorded in Seen, where the void's
            ' result message is looked for later.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement"))
            Dim Screen As ucSettlementCheck = DirectCast(Window.TopScreen(), ucSettlementCheck)
            Window.Watch(Sub()
                             For i As Integer = 1 To 10
                                 Application.DoEvents()
                                 Threading.Thread.Sleep(20)
                             Next
                             Dim ToBank As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbToBankAccount")
                             ToBank.SelectedIndex = Enumerable.Range(0, ToBank.Items.Count).First(Function(i) CType(ToBank.Items(i).DataValue, BankAccount).BankAccountID = Target.BankAccountID)
                             Screen.cmbToBankAccount_SelectionChanged(ToBank, EventArgs.Empty)
                             MainWindowTests.Find(Of CheckBox)(Screen, "chkSelectAll").Checked = True
                             Dim Check As ucCheck = MainWindowTests.Find(Of ucCheck)(Screen, "UcCheck1")
                             Check.PayTo = Target.AccountName
                             ' 3040 is 2200 + 840, the first resident's balance plus the second
                             ' resident's savings.
                             Check.Amount = 3040
                             MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick()
                         End Sub)
            Assert.Empty(Seen)
            ' After settling, the first resident is at 0 while the second keeps the 1000 that was
            ' never at the target bank.
            Assert.Equal({0, 1000}, Residents.Select(Function(r) r.GetPrimaryAccountBalance(Bank)))
            Assert.Equal(0, Residents(1).GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, Bank))
            Window.MainForm.DisplayStack.CloseScreen()

            ' Settlement History › View: each row and the totals.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement History"))
            Dim History As Control = Window.TopScreen()
            ' The settlement row is found by its "To:" text with the target's name; Single needs
            ' this test's tag to make it unique.
            Dim Row As UltraGridRow = MainWindowTests.Find(Of UltraGrid)(History, "gridTransactions").Rows.Cast(Of UltraGridRow).Single(Function(r) r.Cells("SourceDestination").Text = "To: " & Target.AccountName)
            Row.Selected = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(History, "cmdView").PerformClick())
            ' All viewer pages are joined with line feeds and split into lines, so each report
            ' line can be searched alone.
            Dim Lines As String() = String.Join(vbLf, MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText())).Split(CChar(vbLf))
            ' Amounts returns every "$" amount on the one line containing the given text, in
            ' column order; Single fails if the text is on more than one line.
            Dim Amounts = Function(Name As String) System.Text.RegularExpressions.Regex.Matches(Lines.Single(Function(l) l.Contains(Name)), "\$[\d.,]+").Cast(Of System.Text.RegularExpressions.Match).Select(Function(m) m.Value)
            Assert.Equal({"$22.00", "$0.00", "$0.00"}, Amounts(Residents(0).Name))
            Assert.Equal({"$0.00", "$8.40", "$0.00"}, Amounts(Residents(1).Name))
            ' The totals are the last line that holds a "$"; its own trimmed text is passed in to
            ' find it again: $22.00 + $0.00 and $0.00 + $8.40 give $22.00 and $8.40.
            Assert.Equal({"$22.00", "$8.40", "$0.00"}, Amounts(Lines.Last(Function(l) l.Contains("$")).Trim))
            Window.MainForm.DisplayStack.CloseScreen()

            ' Void, answered Yes: the residents have their balances again.
            Row.Selected = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(History, "cmdVoid").PerformClick())
            ' ScreenEntries handles only modal forms, so any frmMsgPopup still open is closed
            ' here.
            For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                Popup.Close()
            Next
            Assert.Contains(If(Ach, "ACH Settlements cannot be voided.", "The settlement has been voided."), Seen)
            ' Voided by check, the first resident is back at 2200; by ACH, the first stays at 0.
            ' The second resident's 1000 is untouched either way.
            Assert.Equal({If(Ach, 0, 2200), 1000}, Residents.Select(Function(r) r.GetPrimaryAccountBalance(Bank)))
            ' The second resident's savings are back at 840 after a check void and stay at 0 when
            ' the ACH void is refused.
            Assert.Equal(If(Ach, 0, 840), Residents(1).GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, Bank))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            Options.SweepEntityID = SavedSweep
            ' All four changed options are restored, including the ACH switch this theory case
            ' set.
            Options.SavingsAccountsEnabled = SavedSavings
            Options.SettlementUseAchSettlements = SavedAch
            Options.SettlementAchFundIdDefault = SavedAchFund
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With savings accounts switched off, two residents load with Select All already ticked, one
    ''' banking $22.00 with the To account, the other saving $8.40 there: the settlement total is
    ''' the $22.00 the grid shows, not the hidden savings with it.
    ''' </summary>
    <Fact>
    Public Sub HiddenSavingsAddNothingToTheSettlementTotal()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Bank As Integer = CInt(Globals.GlobalSettings.CashDrawer.BankAccountID)
        Dim Target As BankAccount = New BankAccountList().NewBankAccount
        Target.AccountName = "HIDDEN " & Tag
        Target.DBNew()
        Globals.GlobalSettings.LoadBankAccounts()
        ' Same setup as the previous test: 2200 for the first resident, and 1840 less 840 to
        ' savings for the second.
        Dim Residents As FinancialEntity() = {OpenSite.OpenEntity("STH" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2200), OpenSite.OpenEntity("STI" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1840)}
        Residents(1).TransferToSavings(Globals.GlobalSettings.Database, Nothing, 840, "SAVINGS", False, Now, Now, "", 0, 0, Bank, False, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)
        Residents(0).PrimaryBankAccountID = Target.BankAccountID
        Residents(1).PrimarySavingsBankAccountID = Target.BankAccountID
        For Each r As FinancialEntity In Residents
            r.DBUpdate()
        Next
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SavedSweep As Long = Options.SweepEntityID
        Dim SavedSavings As Boolean = Options.SavingsAccountsEnabled
        Options.SweepEntityID = OpenSite.OpenEntity("STG" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID
        ' With savings switched off, the second resident's savings are not shown in the grid.
        Options.SavingsAccountsEnabled = False
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Try
            Dim Seen As New List(Of String)
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Settlement"))
            Dim Screen As ucSettlementCheck = DirectCast(Window.TopScreen(), ucSettlementCheck)
            Window.Watch(Sub()
                             For i As Integer = 1 To 10
                                 Application.DoEvents()
                                 Threading.Thread.Sleep(20)
                             Next
                             ' Here Select All is ticked before the account is chosen, so the grid
                             ' loads for the account with every row already selected.
                             MainWindowTests.Find(Of CheckBox)(Screen, "chkSelectAll").Checked = True
                             Dim ToBank As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbToBankAccount")
                             ToBank.SelectedIndex = Enumerable.Range(0, ToBank.Items.Count).First(Function(i) CType(ToBank.Items(i).DataValue, BankAccount).BankAccountID = Target.BankAccountID)
                             Screen.cmbToBankAccount_SelectionChanged(ToBank, EventArgs.Empty)
                         End Sub)
            Assert.Empty(Seen)
            ' The deposit label must read MoneyFormat(2200), the first resident's $22.00; adding
            ' the hidden $8.40 would give 3040.
            Assert.Equal(MoneyFormat(2200), MainWindowTests.Find(Of Control)(Screen, "lblDepositAmount").Text)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            Options.SweepEntityID = SavedSweep
            ' The savings switch goes back to its saved value so later tests see savings as
            ' before.
            Options.SavingsAccountsEnabled = SavedSavings
            Window.Close()
        End Try
    End Sub

End Class
