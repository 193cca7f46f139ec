Imports System.Reflection

''' <summary>
''' More report screens' View buttons, each opening the report of one choice in the viewer, with a
''' row made here where the report lists one: the debt payments, cash drawer, money receipt,
''' deposit, check, write-off, invoice and TRIP reports, the
''' all-transactions report behind its "are you sure" prompt, and the property reports of a site
''' with an inventory location; and the PRITANIX cash disbursements report on a day-first machine.
''' </summary>
<Collection("Program")>
Public Class ReportScreenViewTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ReportScreensViewTheReportOfEachChoice()
        Dim Name As String = "RSV" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' A resident paid in at the front desk drawer, billed by a fund and paying the bill.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Resident.BillInternal(Nothing, Fund, 400, "Haircut", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        ' The property screens report on the site's inventory location.
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        If Locations.Count = 0 Then OpenSite.OpenEntity("Property Room", FinancialEntity.EntityGroupEnum.Inventory, 0)

        Dim Window As New ScreenEntries
        Dim Failed As New List(Of String)
        Dim Seen As New List(Of String)
        Dim Record As Func(Of Form, Boolean) = ReportScreenTests.Record(Seen)
        ' A prompt that asks whether to run a long report is answered Yes, as the user would.
        Window.OnDialog = Function(f As Form)
                              Record(f)
                              Dim Yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.Text.Replace("&", "") = "Yes")
                              If Yes Is Nothing OrElse Not Seen.Last.Contains("Are you sure") Then Return False
                              Yes.PerformClick()
                              Return True
                          End Function
        Try
            ' menu key | report screen | the check box of the report | text the report shows
            For Each Entry As String In {"Fund Reports|ucFundPrinting|chkDebtPayments|" & Name, "Fund Reports|ucFundPrinting|chkTRIPDebtSummary|TRIP Debt Summary",
                                          "Fund Reports|ucFundPrinting|chkProfitSweptIn|Fund Sweeps", "Fund Reports|ucFundPrinting|chkACHCollections|ACH",
                                          "Fund Reports|ucFundPrinting|chkCashDisbursements|Cash Disbursements", "Tag Reports|ucTagPrinting|chkChecks|Remittance Checks",
                                          "Audit|ucAuditPrinting|chkCashDrawerTotals|Cash Drawer #1", "Audit|ucAuditPrinting|chkAllReceipts|" & Name,
                                          "Audit|ucAuditPrinting|chkMoneyReceiptAdd|" & Name, "Audit|ucAuditPrinting|chkMoneyReceiptsACHDeposits|ACH Deposits",
                                          "Audit|ucAuditPrinting|chkOutstandingDeposits|Outstanding Deposits", "Audit|ucAuditPrinting|chkChecksVoided|Voided Checks",
                                          "Audit|ucAuditPrinting|chkFundChecks|Fund Checks",
                                          "Audit|ucAuditPrinting|chkWRDDTransactions|Direct Deposit", "Audit|ucAuditPrinting|chkDebtWriteoff|Debt Write-offs",
                                          "Audit|ucAuditPrinting|chkInvoiceSalesByLocation|Invoice Sales",
                                          "ISBA Reporting|ucISBAPrinting|chkAllMoneyReceipts|" & Name, "PRITANIX Reports|ucPRITANIXReporting|chkCashReport|" & Name,
                                          "PropertyReports|ucPropertyReports|chkActiveProperty|Property"}
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Try
                    Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, p(0)))
                    Dim Screen As Control = Window.TopScreen()
                    If Screen Is Nothing OrElse Screen.GetType.Name <> p(1) Then
                        Failed.Add(Entry & ": showed " & If(Screen Is Nothing, "nothing", Screen.GetType.Name) & " " & String.Join("; ", Seen))
                        Continue For
                    End If
                    ' The fund screens report on the fund picked in their account finder.
                    Dim PickFund As MethodInfo = Screen.GetType.GetMethod("UcAccountFind1_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If PickFund IsNot Nothing Then PickFund.Invoke(Screen, {Fund, True})
                    For Each Box As CheckBox In Boxes(Screen)
                        Box.Checked = Box.Name = p(2)
                    Next
                    ' Some screens show a report's error in a popup that does not wait.
                    Dim Earlier As frmMsgPopup() = Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                    Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                    For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).Except(Earlier).ToArray
                        Seen.Add("Exception " & Popup.Title)
                        Popup.Close()
                    Next
                    Dim Top As Control = Window.TopScreen()
                    Dim Text As String = ""
                    If TypeOf Top Is ucReportViewer Then Text = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
                    ' The report shows its text, and no error shows while it is laid out.
                    If Not Text.Contains(p(3)) OrElse Seen.Any(Function(d) d.Contains("Exception")) Then Failed.Add(Entry & ": View showed " & If(Top Is Nothing, "nothing", Top.GetType.Name) & " [" & Text & "] " & String.Join("; ", Seen))
                Catch ex As Exception
                    Failed.Add(Entry & ": " & ex.GetType.Name & " " & ex.Message & " " & ex.StackTrace.Split(CChar(vbLf)).FirstOrDefault)
                End Try
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reports › ISBA › Fund Summary for today on the drawer's bank: a fund a resident paid $4.37
    ''' today ends the day with it.
    ''' </summary>
    <Fact>
    Public Sub TheISBAFundSummaryShowsAFundsBalance()
        Dim Name As String = "FSM" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Resident.BillInternal(Nothing, Fund, 437, "Haircut", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "ISBA Reporting"))
            Dim Screen As Control = Window.TopScreen()
            For Each Box As CheckBox In Boxes(Screen)
                Box.Checked = Box.Name = "chkFundSummary"
            Next
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Assert.Empty(Seen)
            Dim Text As String = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Assert.Contains(Fund.DisplayName, Text)
            Assert.Contains("$4.37", Text)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reports › Audit › Transaction Voids over a bill that an internal user (as a database upgrade
    ''' acts as) wrote and voided today: the report's user list holds no internal user, and the
    ''' report still shows the voided bill.
    ''' </summary>
    <Fact>
    Public Sub TheTransactionVoidsReportShowsAVoidByAnInternalUser()
        Dim Name As String = "TVI" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Admin As User = Globals.GlobalSettings.CurrentUser
        Dim Internal As New User With {.UserName = Name, .FirstName = "Lockdown", .LastName = "User", .Password = "Secret#2026", .IsInternal = True, .IsActive = True}
        Internal.SetSecurity(User.UserAccessFlag.IsAdmin, True)
        Internal.DBNew(Nothing)
        Globals.GlobalSettings.CurrentUser = Internal
        Try
            Dim Bills As New TransactionList
            Bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Resident.BillInternal(Nothing, Fund, 400, "Haircut " & Name, Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now))
            Bills(0).Void(Nothing, "Billed twice")
        Finally
            Globals.GlobalSettings.CurrentUser = Admin
        End Try
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Audit"))
            Dim Screen As Control = Window.TopScreen()
            For Each Box As CheckBox In Boxes(Screen)
                Box.Checked = Box.Name = "chkTransactionVoids"
            Next
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Assert.Empty(Seen)
            Dim Text As String = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Assert.Contains("Haircut " & Name, Text)
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The PRITANIX cash disbursements report on a machine whose dates read day first (English, UK),
    ''' over two residents opened with $12.34 each, one on 13 and one on 14 March 2025: each prints
    ''' under its own day, each day's total is its own 12.34.
    ''' </summary>
    <Fact>
    Public Sub TheCashDisbursementsReportKeepsEachDayOnADayFirstMachine()
        Dim Name As String = "CDD" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim Entries As New TransactionList
            For Each Posted As Date In {#3/13/2025 10:00:00 AM#, #3/14/2025 11:00:00 AM#}
                Dim Resident As New FinancialEntity
                Resident.ResidentIDString = Name & Posted.Day
                Resident.BookingID = Name & Posted.Day
                Resident.Name = Name & Posted.Day
                Resident.LastName = Name & Posted.Day
                Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                Resident.OpenEntity(Globals.GlobalSettings.Database, 1234, Transaction.AddTypeEnum.Cash, "", False, Posted, Posted, "", 0, 0, "", False, False)
                Entries.DBFind(False, TransactionList.DBFindEnum.ByEntityID_Primary, Resident.EntityID)
            Next
            Dim Report As New rptCashDisbursementsPRITANIX With {.Transactions = Entries, .Title = "Cash Drawer Disbursements", .SubTitle = ""}
            Report.Run()
            Dim Text As String = String.Join(vbLf, Report.Document.Pages.Select(Function(Page) Page.GetText()))
            Dim Lines As String() = Text.Split(CChar(vbLf))
            ' Each day's header, then that day's resident only, then its total of 12.34; the grand total is 24.68.
            Dim Day13 As Integer = Array.FindIndex(Lines, Function(l) l.Contains("13/03/2025") AndAlso Not l.Contains(Name))
            Dim Day14 As Integer = Array.FindIndex(Lines, Function(l) l.Contains("14/03/2025") AndAlso Not l.Contains(Name))
            Assert.True(Day13 >= 0 AndAlso Day14 > Day13, Text)
            Dim Block13 As String() = Lines.Skip(Day13).Take(Day14 - Day13).ToArray, Block14 As String() = Lines.Skip(Day14).ToArray
            Assert.True(Block13.Any(Function(l) l.Contains(Name & "13") AndAlso l.Contains("12.34")) AndAlso Not Block13.Any(Function(l) l.Contains(Name & "14")), Text)
            Assert.True(Block14.Any(Function(l) l.Contains(Name & "14") AndAlso l.Contains("12.34")) AndAlso Not Block14.Any(Function(l) l.Contains(Name & "13")), Text)
            Assert.True(Block13.Any(Function(l) l.Contains("Total:") AndAlso l.Contains("12.34")), Text)
            Assert.True(Lines.Any(Function(l) l.Contains("Grand Total:") AndAlso l.Contains("24.68")), Text)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
        End Try
    End Sub

    ''' <summary>
    ''' Daily Money Receipts over two residents opened in cash, with $12.34 on 13 and $56.78 on 14
    ''' March 2025: the later day, its one receipt the last of the list, prints its own row, as does
    ''' the day before it.
    ''' </summary>
    <Fact>
    Public Sub DailyMoneyReceiptsPrintTheLastDayAndTheDayBeforeIt()
        Dim Name As String = "DMR" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Receipts As New TransactionList
        For Each Receipt As KeyValuePair(Of Date, Long) In {New KeyValuePair(Of Date, Long)(#3/13/2025 10:00:00 AM#, 1234), New KeyValuePair(Of Date, Long)(#3/14/2025 11:00:00 AM#, 5678)}
            Dim Resident As New FinancialEntity With {.ResidentIDString = Name & Receipt.Key.Day, .BookingID = Name & Receipt.Key.Day, .Name = Name & Receipt.Key.Day,
                                                      .LastName = Name & Receipt.Key.Day, .EntityGroup = FinancialEntity.EntityGroupEnum.Resident}
            Resident.OpenEntity(Globals.GlobalSettings.Database, Receipt.Value, Transaction.AddTypeEnum.Cash, "", False, Receipt.Key, Receipt.Key, "", 0, 0, "", False, False)
            Receipts.DBFind(False, TransactionList.DBFindEnum.ByEntityID_Primary, Resident.EntityID)
        Next
        ' The money receipts, as the report's caller finds them.
        Receipts.ActivateFilter("TransactionType = " & CInt(Transaction.TransactionType.Add), "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptDailyCashDrawer With {.Transactions = Receipts, .Title = "Daily Money Receipts", .SubTitle = ""}
        Report.Run()
        Dim Lines As String() = String.Join(vbLf, Report.Document.Pages.Select(Function(Page) Page.GetText())).Split(CChar(vbLf))
        Assert.True(Lines.Any(Function(l) l.Contains("12.34")) AndAlso Lines.Any(Function(l) l.Contains("56.78")) AndAlso Lines.Any(Function(l) l.Contains("69.12")), String.Join(vbLf, Lines))
    End Sub

    ''' <summary>
    ''' A fund's resident collections with comments on a site that shows neither social security
    ''' numbers nor locations on reports: the paying resident's row shows no social security number.
    ''' </summary>
    <Fact>
    Public Sub CollectionsWithCommentsLeaveOutTheSSNWhenReportsDoNotShowIt()
        Dim Name As String = "CWC" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("R" & Name, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Resident.SocialSecurityID = "987-65-4321"
        Resident.DBUpdate()
        Resident.BillInternal(Nothing, Fund, 300, "Soap", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Dim Collections As New TransactionList
        Collections.DBFind(True, TransactionList.DBFindEnum.dbfCollectionsInPeriod, Fund.EntityID)
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim ShowSSN As Boolean = Options.ShowSSNOnReports
        Dim ShowLocation As Boolean = Options.ShowLocationCollectionReport
        Options.ShowSSNOnReports = False
        Options.ShowLocationCollectionReport = False
        Try
            Dim Report As New rptCollectionsWithComments
            Report.Transactions = Collections
            Report.Title = "Resident Collections"
            Report.Entity = Fund
            Report.IsResidentOnlyReport = True
            Report.ShowSSN = Options.ShowSSNOnReports Or Options.ShowLocationCollectionReport
            Report.ShowComments = True
            Report.Run()
            Dim Text As String = String.Join(vbLf, Report.Document.Pages.Select(Function(Page) Page.GetText()))
            Assert.Contains("R" & Name, Text)
            Assert.DoesNotContain("987-65-4321", Text)
        Finally
            Options.ShowSSNOnReports = ShowSSN
            Options.ShowLocationCollectionReport = ShowLocation
        End Try
    End Sub

    ''' <summary>
    ''' A fund's collections with daily subtotals for one resident group (the residents of location A):
    ''' yesterday a resident of the group paid $1.00 and then a resident of location B paid $2.00, today
    ''' the first paid $4.00. Each day prints its own subtotal of the group, $1.00 yesterday and $4.00
    ''' today; yesterday's last payment being outside the group does not carry yesterday into today.
    ''' </summary>
    <Fact>
    Public Sub DailyCollectionsOfAGroupPrintEachDaysOwnSubtotal()
        Dim Name As String = "DCG" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Member As FinancialEntity = OpenSite.OpenEntity("A" & Name, FinancialEntity.EntityGroupEnum.Resident, 10000)
        Member.Location1 = "A" & Name
        Member.DBUpdate()
        Dim Outsider As FinancialEntity = OpenSite.OpenEntity("B" & Name, FinancialEntity.EntityGroupEnum.Resident, 10000)
        Outsider.Location1 = "B" & Name
        Outsider.DBUpdate()
        Dim Group As Restriction = New RestrictionList().NewRestriction
        Group.Name = "G" & Name
        Group.IsActive = True
        Group.DBNew()
        Dim Rule As RestrictionRule = New RestrictionRuleList().NewRestrictionRule
        Rule.RestrictionID = Group.RestrictionID
        Rule.IsInclusive = True
        Rule.Location1 = "A" & Name
        Rule.DBNew()
        Dim BankID As Integer = CInt(OpenSite.Bank.BankAccountID)
        Member.BillInternal(Nothing, Fund, 100, "Soap", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now)
        Outsider.BillInternal(Nothing, Fund, 200, "Soap", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now)
        Member.BillInternal(Nothing, Fund, 400, "Soap", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now)
        Dim Collections As New TransactionList
        Collections.DBFind(True, TransactionList.DBFindEnum.dbfCollectionsInPeriod, Fund.EntityID)
        Collections.ActivateFilter("", "TransactionID ASC", DataViewRowState.CurrentRows)
        ' The first two payments were posted yesterday.
        Dim Yesterday As Date = Date.Today.AddDays(-1).AddHours(9)
        Collections(0).DatePosted = Yesterday
        Collections(1).DatePosted = Yesterday.AddHours(1)
        Collections.ActivateFilter("", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Groups As New RestrictionList
        Groups.DBFind(RestrictionList.DBFindEnum.ByID, Group.RestrictionID)
        Dim Report As New rptCollections With {.Entity = Fund, .IsResidentOnlyReport = True, .IsNetCollections = False, .bDailySubtotals = True,
                                               .Restrictions = Groups, .RestrictionOperator = clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation}
        Report.Transactions = Collections
        Report.Title = "Collections"
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Report.Run()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
        End Try
        Dim Lines As String() = String.Join(vbLf, Report.Document.Pages.Select(Function(Page) Page.GetText())).Split(CChar(vbLf))
        Dim Text As String = String.Join(vbLf, Lines)
        Assert.True(Lines.Any(Function(l) l.Contains(Yesterday.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)) AndAlso l.Contains("$1.00")), Text)
        Assert.True(Lines.Any(Function(l) l.Contains(Date.Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)) AndAlso l.Contains("$4.00")), Text)
    End Sub

    Friend Shared Iterator Function Boxes(ByVal Parent As Control) As IEnumerable(Of CheckBox)
        For Each c As Control In Parent.Controls
            If TypeOf c Is CheckBox Then Yield DirectCast(c, CheckBox)
            For Each b As CheckBox In Boxes(c)
                Yield b
            Next
        Next
    End Function

End Class
