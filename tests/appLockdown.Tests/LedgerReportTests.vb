''' <summary>
''' The ledger reports of the Audit screen (the trial balances, balance sheets and general ledger)
''' and reports that look their contacts up by an ID list, viewed from their screen entries on a
''' site with a cash drawer saved here, a resident's deposit into it and a check to the resident.
''' </summary>
<Collection("Program")>
Public Class LedgerReportTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub LedgerAndIDListReportsShowTheFiguresMadeHere()
        Dim Name As String = "LRT" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' A new drawer on the site's bank, a resident paying 4,321.17 into it and an outstanding check of 123.45.
        Dim Drawer As CashDrawer = New CashDrawerList().NewCashDrawer
        Drawer.Name = "Drawer " & Name
        Drawer.BankAccountID = OpenSite.Bank.BankAccountID
        Drawer.DBNew()
        Dim FrontDesk As CashDrawer = Globals.GlobalSettings.CashDrawer
        Dim Resident As FinancialEntity
        Globals.GlobalSettings.CashDrawer = Drawer
        Try
            Resident = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 432117)
        Finally
            Globals.GlobalSettings.CashDrawer = FrontDesk
        End Try
        Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "PAYEE " & Name, 8101, 12345, "", False, False, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        ' The trial balances without sub-accounts show the drawers' ledger total, this deposit in it.
        Dim DrawerAccounts As New AccountList
        DrawerAccounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_CASH_DRAWER)
        Dim DrawersTotal As String = (DrawerAccounts.Cast(Of Account).Sum(Function(a) a.Balance) / 100D).ToString("0.00")
        ' The balance sheets total the drawers of each bank account together.
        Dim BankDrawersTotal As String = (DrawerAccounts.Cast(Of Account).Where(Function(a) a.BankAccountID = OpenSite.Bank.BankAccountID).Sum(Function(a) a.Balance) / 100D).ToString("0.00")

        Dim Window As New ScreenEntries
        Dim Failed As New List(Of String)
        Dim Seen As New List(Of String)
        Dim Record As Func(Of Form, Boolean) = ReportScreenTests.Record(Seen)
        ' The general ledger asks whether to run a long report; the user answers Yes.
        Window.OnDialog = Function(f As Form)
                              Record(f)
                              Dim Yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                              If Yes Is Nothing OrElse Not Seen.Last.Contains("Are you sure") Then Return False
                              Yes.PerformClick()
                              Return True
                          End Function
        Try
            ' menu key | the check box of the report | two texts one line of the report shows
            For Each Entry As String In {"Audit|chkTrialBalance|Cash Drawers|" & DrawersTotal, "Audit|chkTrialBalanceCP|Cash Drawers|" & DrawersTotal,
                                          "Audit|chkSimpleTrialBalance|Cash Drawers|" & DrawersTotal, "Audit|chkTrialBalanceSub|" & Drawer.Name & "|4321.17",
                                          "Audit|chkTrialBalanceSubCP|" & Drawer.Name & "|4321.17", "Audit|chkSimpleTrialBalanceSub|" & Drawer.Name & "|4321.17",
                                          "Audit|chkBalanceSheet|Cash Drawers|" & BankDrawersTotal, "Audit|chkBalanceSheetSub|Cash Drawers|" & BankDrawersTotal,
                                          "Audit|chkGeneralLedger|" & Drawer.Name & "|4321.17", "Audit|chkCurrentOutstandingChecksWithAddresses|PAYEE " & Name & "|123.45",
                                          "DCReports|chkDebitCardReleases|Debit Card Releases|"}
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Try
                    Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, p(0)))
                    Dim Screen As Control = Window.TopScreen()
                    MainWindowTests.Find(Of CheckBox)(Screen, p(1)).Checked = True
                    ' The Audit screen shows a report's error in a popup that does not wait.
                    Dim Earlier As frmMsgPopup() = Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                    Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                    For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).Except(Earlier).ToArray
                        Seen.Add("Exception " & Popup.Title)
                        Popup.Close()
                    Next
                    Dim Top As Control = Window.TopScreen()
                    Dim Text As String = ""
                    If TypeOf Top Is ucReportViewer Then Text = String.Join(vbLf, MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
                    ' The report lays out with no error and shows the figure on its line.
                    Dim Shown As Boolean = Text.Split({vbCr(0), vbLf(0)}).Any(Function(Line) Line.Contains(p(2)) AndAlso Line.Contains(p(3)))
                    If Not Shown OrElse Seen.Any(Function(d) d.Contains("Exception") OrElse d.Contains("Invalid")) Then Failed.Add(Entry & ": View showed " & If(Top Is Nothing, "nothing", Top.GetType.Name) & " [" & Text & "] " & String.Join("; ", Seen))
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

End Class
