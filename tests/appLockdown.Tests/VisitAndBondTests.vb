Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Visits = libLockdown.VisitationLogService

''' <summary>
''' A visit voided through the visitor screen's Fix Visit task (against the visitation log stand-in,
''' stubs/VisitationLogService, reached through the VisitationLogEndpoint option), a nonresident
''' bond recorded through its dialog from the main window's menu, a resident's bond entered with
''' the resident screen's New Bond (its dates left blank), and paid bonds swept to their agency by the bond sweep and the
''' advanced bond sweep; the daily bond payment summary of a day with a bond-type bill that names no bond.
''' </summary>
<Collection("Program")>
Public Class VisitAndBondTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Function Part(ByVal Owner As Object, ByVal Name As String) As Object
        Return Owner.GetType.GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(Owner)
    End Function

    Private Shared Sub Handler(ByVal Owner As Object, ByVal Name As String)
        Try
            Owner.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Owner, {Owner, EventArgs.Empty})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    <Fact>
    Public Sub AVisitVoidedThroughFixVisitShowsVoidedInTheVisitList()
        Dim Server As New Global.VisitationLogService.VisitationLogServer(0)
        Dim SavedEndpoint As String = Globals.GlobalSettings.UserOptions.VisitationLogEndpoint
        Globals.GlobalSettings.UserOptions.VisitationLogEndpoint = Server.Url
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            ' A visitor with one visit of today by this user, as the service already keeps them (the
            ' proxy is held as Object: this project does not reference its base, System.Web.Services).
            Dim WS As Object = Globals.GlobalSettings.GetVisitationLogService
            Dim Token As String = Globals.GlobalSettings.UserOptions.VisitationLogToken("")
            Dim Site As String = Globals.GlobalSettings.UserOptions.CreditCardSiteCode("")
            Dim Creds As Visits.AnswerComponents = WSTokenManager.GetServiceAnswerComponents(Of Visits.AnswerComponents)(GetCreds())
            Dim DL As String = "V" & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
            WS.CreateVisitor(Token, Site, New Visits.RemoteVisitor With {.FirstName = "Ida", .LastName = "Void", .DLNumber = DL, .DLState = "WI", .DateAdded = Now, .DateUpdated = Now}, Creds)
            Dim Visitor As Visits.RemoteVisitor = CType(WS.GetVisitorsFromDLNumber(Token, Site, DL, Creds), Visits.RemoteVisitor())(0)
            WS.CreateVisit(Token, Site, New Visits.RemoteVisits With {.VisitorID = Visitor.VisitorID, .UserID = CInt(Globals.GlobalSettings.CurrentUser.UserID), .BadgeNumber = "B9", .Visiting = "Pod C", .Purpose = "Wrong visitor", .DateTimeVisited = Now, .DateUpdated = Now, .DeletionDate = #1/1/1900#, .SignOutTime = #1/1/1900#}, Creds)

            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "EditVisitors"))
            Dim Screen As ucVisitor = Assert.IsType(Of ucVisitor)(Window.TopScreen())
            Window.Watch(Sub() CType(Part(Screen, "UcVisitorFind2"), ucVisitorFind).FindVisitor(DL, True))
            Dim List As ucVisitList = CType(Part(Screen, "UcVisitList1"), ucVisitList)
            Dim Grid As UltraGrid = CType(Part(List, "gridVisits"), UltraGrid)
            Grid.Rows(0).Activate()
            Assert.Equal("Wrong visitor", List.SelectedVisit.Purpose)

            ' Fix Visit opens its screen over the visitor screen; the void is given its reason.
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "VisitVoid"))
            Dim Fix As ucFixVisits = Assert.IsType(Of ucFixVisits)(Window.TopScreen())
            Part(Fix, "txtReason").Text = "Logged for the wrong visitor"
            Window.Watch(Sub() Handler(Fix, "cmdVoid_Click"))

            ' The visit list, reloaded by VisitFixed, shows the visit voided with its reason and user.
            Dim Shown As Visits.RemoteVisits = Assert.Single(CType(Grid.DataSource, Visits.RemoteVisits()))
            Assert.True(Shown.IsDeleted, String.Join(vbLf, Seen))
            Assert.Equal("Logged for the wrong visitor", Shown.DeleteReason)
            Assert.Equal(CInt(Globals.GlobalSettings.CurrentUser.UserID), Shown.DeleteUserID)
            Assert.IsType(Of ucVisitor)(Window.TopScreen())
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.VisitationLogEndpoint = SavedEndpoint
            Server.Dispose()
        End Try
    End Sub

    Private Shared Function AllText(ByVal c As Control) As IEnumerable(Of String)
        Return {c.Text}.Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) AllText(x)))
    End Function

    <Fact>
    Public Sub ANonresidentBondRecordedThroughItsDialogIsPaidToTheAgency()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = NewAgency(Tag)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Filled As Boolean = False, Paid As Boolean = False
        Dim Waited As Integer = 0, Tries As Integer = 0
        Try
            ' The dialog is filled and saved as its Save button does; the bond payment that it then
            ' takes through the main window's payment dialog is $500.00 cash.
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmNonResidentBondPayment AndAlso Not Filled Then
                                      ' The agency is picked from the dialog's agency list once the list has loaded.
                                      Dim Agencies As ucAccountFind = CType(Part(f, "afCounty"), ucAccountFind)
                                      Dim Item As Infragistics.Win.ValueListItem = Agencies.Items.Cast(Of Infragistics.Win.ValueListItem).FirstOrDefault(Function(i) CType(i.DataValue, FinancialEntity).EntityID = Agency.EntityID)
                                      Tries += 1
                                      If Item Is Nothing Then Return Tries < 30
                                      If Agencies.SelectedItem IsNot Item Then Agencies.SelectedItem = Item
                                      If f.GetType.GetField("_BondFund", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f) Is Nothing Then Return Tries < 30
                                      Filled = True
                                      Part(f, "txtLastName").Text = "Walker"
                                      Part(f, "txtFirstName").Text = "Nora"
                                      Part(f, "txtResidentID").Text = "NR" & Tag
                                      Part(f, "txtCaseNumber").Text = "CASE-" & Tag
                                      Part(f, "nmAmount").Value = 50000
                                      f.BeginInvoke(New Action(Sub() Handler(f, "cmdSave_Click")))
                                      Return True
                                  ElseIf TypeOf f Is frmAdd AndAlso Not Paid Then
                                      Paid = True
                                      Dim Entry As ucAdd = MainWindowTests.Find(Of ucAdd)(f, "UcAdd1")
                                      Entry.Amount = 50000
                                      Entry.Comment = "Bond payment"
                                      Dim Save As Button = MainWindowTests.Find(Of Button)(f, "cmdSave")
                                      f.BeginInvoke(New Action(AddressOf Save.PerformClick))
                                      Return True
                                  ElseIf TypeOf f Is frmAdd OrElse TypeOf f Is frmNonResidentBondPayment Then
                                      ' The saved dialogs close themselves; one still open after 3 s is closed.
                                      Waited += 1
                                      Return Waited < 20
                                  End If
                                  If f.GetType.Name = "frmErrorBox" Then Seen.Add(String.Join(" | ", AllText(f)))
                                  Return ReportScreenTests.Record(Seen)(f)
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Nonresident Bond"))
            Assert.True(Paid, String.Join(vbLf, Seen))

            Dim People As New FinancialEntityList
            People.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "NR" & Tag)
            Dim Person As FinancialEntity = Assert.Single(People.Cast(Of FinancialEntity))
            Dim Bonds As New TransactionList
            Bonds.DBFind(True, TransactionList.DBFindEnum.BondsByEntityID, Person.EntityID)
            Dim Bond As Transaction = Assert.Single(Bonds.Cast(Of Transaction))
            ' The person is opened not housed; the bond is written to the agency with its case number
            ' and cleared by the payment, which leaves the person at nothing and the agency holding it.
            Assert.Equal(FinancialEntity.ResidentSubGroups.NotHoused, CType(Person.ResidentSubGroup, FinancialEntity.ResidentSubGroups))
            Assert.Equal(Agency.EntityID, Bond.SecEntityID)
            Assert.Equal(50000L, CLng(Bond.WriteAmount))
            Assert.Equal(50000L, CLng(Bond.ClrAmount))
            Dim Details As New TransactionDetailList
            Details.DBFind(Bonds, TransactionDetailList.DBFindListEnum.ByTransactionID)
            Assert.Equal("CASE-" & Tag, Details.Find(TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID).CaseNumber)
            Assert.Equal(0L, CLng(Person.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
            Assert.Equal(50000L, CLng(Agency.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A bond agency as the bond agency screen saves it. The facilities' primary restrictions are
    ''' loaded as the login loads them (DBLoadAfterUser): a bond payment reads them for the payer.
    ''' </summary>
    Private Shared Function NewAgency(ByVal Tag As String) As FinancialEntity
        Dim Agency As New FinancialEntity
        Agency.Name = "AGENCY " & Tag
        Agency.CheckPayTo = "County Clerk " & Tag
        Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Agency.IsBondFund = True
        Agency.IsActive = True
        Agency.OpenEntity(Globals.GlobalSettings.Database, 0, Nothing, "", False, Now, Now, "", 0, 0, False)
        Globals.GlobalSettings.LoadPrimaryResidentRestrictions()
        Return Agency
    End Function

    ''' <summary>A nonresident's $500.00 bond to the agency, paid in cash; returns the bond's ID.</summary>
    Private Shared Function PaidBond(ByVal Agency As FinancialEntity) As Long
        Dim Person As New FinancialEntity
        Person.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Person.ResidentSubGroup = FinancialEntity.ResidentSubGroups.NotHoused
        Person.LastName = "Payer " & Agency.Name
        Person.ResidentIDString = "P" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Person.IsActive = True
        Person.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Automatic, "NONRESIDENT BOND", False, Now, Now, "", 0, 0, False)
        Dim BondID As Long = Person.CreateBond(Nothing, Agency, 50000, Transaction.BondTypes.Cash, "", "C-" & Person.ResidentIDString, "", "", "", "",
                                                False, False, False, "", #1/1/1900#, "", 0, Now, Now, "", 0, 0, False, #1/1/1900#)
        Person.CashReceipt(Globals.GlobalSettings.Database, Nothing, 50000, "Bond", Transaction.AddTypeEnum.Cash, Now, Now, "", 0, 0, False, New Long() {BondID}, "", 0, Nothing,
                           "", True, False, "", "", True, 0, False, False, 0, "", False, False, FinancialEntity.BondPaymentActivity.PayingBonds)
        Return BondID
    End Function

    ''' <summary>
    ''' Opens the bond sweep entry (the advanced screen when the option says so), saves it without
    ''' printing checks from a first check number of its own, checks that the screen closed and the
    ''' agency was paid out, and returns the check named as the bond's disbursement.
    ''' </summary>
    Private Shared Function Sweep(ByVal Advanced As Boolean, ByVal Agency As FinancialEntity, ByVal BondID As Long) As Transaction
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.FlexibleAdvancedBondingEnabled
        Globals.GlobalSettings.UserOptions.FlexibleAdvancedBondingEnabled = Advanced
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Bond Sweep"))
            Dim Screen As Control = Window.TopScreen()
            Assert.Equal(If(Advanced, "ucBondSweepAdvanced", "ucBondSweep"), Screen.GetType.Name)
            CType(MainWindowTests.Find(Of Control)(Screen, "chkPrintCheck"), Object).Checked = False
            ' The first check number is one no other test wrote (those that write checks by number
            ' leave the bank account's last check number behind).
            CType(MainWindowTests.Find(Of Control)(Screen, "nmCheckNumber"), Object).Value = New Random().Next(100000, 900000)
            Window.Watch(Sub() Handler(Screen, "cmdSave_Click"))
            Assert.True(Window.TopScreen() Is Nothing, String.Join(vbLf, Seen))
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.FlexibleAdvancedBondingEnabled = Saved
        End Try
        Assert.Equal(0L, CLng(Agency.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BondID)
        Dim Details As New TransactionDetailList
        Details.DBFind(Bonds, TransactionDetailList.DBFindListEnum.ByTransactionID)
        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Details.Find(TransactionDetailList.FindEnum.ByTransactionID, BondID).DisburseTransactionID)
        Return Assert.Single(Checks.Cast(Of Transaction))
    End Function

    <Fact>
    Public Sub ABondSweepWritesTheAgencyOneCheckForItsPaidBonds()
        Dim Agency As FinancialEntity = NewAgency(Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper)
        Dim First As Long = PaidBond(Agency), Second As Long = PaidBond(Agency)
        Dim Check As Transaction = Sweep(False, Agency, First)
        Assert.Equal(Transaction.TransactionType.Check, Check.Type)
        Assert.Equal(Agency.EntityID, Check.PrimaryEntityID)
        Assert.Equal(100000L, CLng(Check.WriteAmount))
        ' Both bonds name the one check.
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsSweptByCheckID, Check.TransactionID)
        Assert.Equal({First, Second}, Bonds.Cast(Of Transaction).Select(Function(b) CLng(b.TransactionID)).OrderBy(Function(i) i).ToArray)
    End Sub

    <Fact>
    Public Sub AnAdvancedBondSweepWritesTheCheckForTheBondsListed()
        Dim Agency As FinancialEntity = NewAgency(Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper)
        Dim BondID As Long = PaidBond(Agency)
        Dim Check As Transaction = Sweep(True, Agency, BondID)
        Assert.Equal(Agency.EntityID, Check.PrimaryEntityID)
        Assert.Equal(50000L, CLng(Check.WriteAmount))
    End Sub

    ''' <summary>
    ''' A bond sweep where the agency after another holds less than its bonds (part of its money
    ''' paid out by check): the first agency's check is written and the screen closes; the short
    ''' agency keeps its money.
    ''' </summary>
    <Fact>
    Public Sub ABondSweepPaysTheAgencyBeforeOneShortOfFunds()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = NewAgency(Tag), Lacking As FinancialEntity = NewAgency("ZZ" & Tag)
        Dim BondID As Long = PaidBond(Agency)
        PaidBond(Lacking)
        Lacking.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, Lacking.CheckPayTo, New Random().Next(100000, 900000), 20000, "Refund", False, True, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        Try
            Assert.Equal(Agency.EntityID, Sweep(False, Agency, BondID).PrimaryEntityID)
            Assert.Equal(30000L, CLng(Lacking.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)))
        Finally
            Lacking.IsActive = False
            Lacking.DBUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Bond Reports › Daily Payment Summary viewed for today, a day with a resident's bond-type
    ''' bill to an agency that names no bond (OrigTransactionID 0, no parent): the report lays the
    ''' day out with no error.
    ''' </summary>
    <Fact>
    Public Sub TheDailyBondPaymentSummaryShowsADayWithABillNamingNoBond()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = NewAgency(Tag)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("BPS" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2000)
        Resident.BillInternal(Nothing, Agency, 500, "Bond fee", Transaction.BillTypeEnum.Bond, CInt(OpenSite.Bank.BankAccountID), 0, Now, Now)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Bond Reports"))
            Dim Screen As Control = Window.TopScreen()
            Assert.Equal("ucBondPrinting", Screen.GetType.Name)
            MainWindowTests.Find(Of CheckBox)(Screen, "chkDailyPaymentSummary").Checked = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Dim Top As Control = Window.TopScreen()
            Assert.True(TypeOf Top Is ucReportViewer, "View showed " & If(Top Is Nothing, "nothing", Top.GetType.Name) & " " & String.Join("; ", Seen))
            Dim Text As String = String.Join(vbLf, MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Assert.True(Text.Contains("Bond Payments Summary") AndAlso Not Seen.Any(Function(d) d.Contains("Exception")), Text & " " & String.Join("; ", Seen))
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ABondSavedFromNewBondShowsOnTheResidentsBondsTab()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = NewAgency(Tag)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("BND" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        ' The Bonds tab shows with the bond options; its total reads money in the English (US)
        ' culture the program starts with.
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.BondOptionsEnabled
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Globals.GlobalSettings.UserOptions.BondOptionsEnabled = True
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Filled As Boolean = False, Tries As Integer = 0
        Try
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "EditInmate")
            Dim Screen As ucInmate = DirectCast(Window.TopScreen(), ucInmate)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = MainWindowTests.Find(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Bonds")
            ' New Bond's dialog: the agency picked once its list has loaded, a $1,500.00 bond with
            ' its case number and its dates left blank, saved as its Save button does.
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmBondEdit AndAlso Not Filled Then
                                      Dim Agencies As ucAccountFind = CType(Part(f, "afCounty"), ucAccountFind)
                                      Dim Item As Infragistics.Win.ValueListItem = Agencies.Items.Cast(Of Infragistics.Win.ValueListItem).FirstOrDefault(Function(i) CType(i.DataValue, FinancialEntity).EntityID = Agency.EntityID)
                                      Tries += 1
                                      If Item Is Nothing Then Return Tries < 30
                                      If Agencies.SelectedItem IsNot Item Then Agencies.SelectedItem = Item
                                      If f.GetType.GetField("_BondFund", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f) Is Nothing Then Return Tries < 30
                                      Filled = True
                                      Part(f, "txtCaseNumber").Text = "CASE-" & Tag
                                      Part(f, "nmAmount").Value = 150000
                                      f.BeginInvoke(New Action(Sub() Handler(f, "cmdSave_Click")))
                                      Return True
                                  End If
                                  Return ReportScreenTests.Record(Seen)(f)
                              End Function
            Window.Watch(Sub() Handler(Screen, "cmdNewBond_Click"))
            ' The bond shows in the open bonds and in all bonds.
            Dim Grid As UltraGrid = CType(Part(Screen, "gridBonds"), UltraGrid)
            Dim Shown As Func(Of Boolean) = Function() Grid.Rows.Cast(Of UltraGridRow).Any(Function(r) CLng(r.Cells("WriteAmount").Value) = 150000)
            Assert.True(Filled AndAlso Shown(), String.Join(vbLf, Seen))
            Window.Watch(Sub() Handler(Screen, "cmdShowAllBonds_Click"))
            Assert.True(Shown(), String.Join(vbLf, Seen))
            ' Saved without dates.
            Dim Bonds As New TransactionList
            Bonds.DBFind(True, TransactionList.DBFindEnum.BondsByEntityID, Resident.EntityID)
            Dim Details As New TransactionDetailList
            Details.DBFind(Bonds, TransactionDetailList.DBFindListEnum.ByTransactionID)
            Dim Detail As TransactionDetail = Details.Find(TransactionDetailList.FindEnum.ByTransactionID, Assert.Single(Bonds.Cast(Of Transaction)).TransactionID)
            Assert.Equal(#1/1/1900#, Detail.CourtDateTime)
            Assert.Equal(#1/1/1900#, Detail.BondOffenseDate)
        Finally
            Window.Close()
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            Globals.GlobalSettings.UserOptions.BondOptionsEnabled = Saved
        End Try
    End Sub

    ''' <summary>
    ''' A resident's bond edited as the bond list opens it (Edit mode): the conditions checked and
    ''' the custom condition typed are saved to its detail.
    ''' </summary>
    <Fact>
    Public Sub ABondsConditionsChangedInItsEditAreSaved()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = NewAgency(Tag)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("CND" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim BondID As Long = Resident.CreateBond(Nothing, Agency, 20000, Transaction.BondTypes.Cash, "", "CASE-" & Tag, "", "", "", "",
                                                 False, False, False, "", #1/1/1900#, "", 0, Now, Now, "", 0, 0, False, #1/1/1900#)
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BondID)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Filled As Boolean = False, Tries As Integer = 0
        Dim Edit As New frmBondEdit
        Try
            Edit.Resident = Resident
            Edit.Bond = Bonds(0)
            ' Once the bond is loaded into the dialog, conditions 1 and 3 and a custom condition are
            ' set and it is saved as its Save button does.
            Window.OnDialog = Function(f As Form)
                                  If f Is Edit AndAlso Not Filled Then
                                      Tries += 1
                                      If Part(f, "txtCaseNumber").Text <> "CASE-" & Tag Then Return Tries < 30
                                      Filled = True
                                      Part(f, "chkCondition1").Checked = True
                                      Part(f, "chkCondition3").Checked = True
                                      Part(f, "chkCustomCondition").Checked = True
                                      Part(f, "txtCustomCondition").Text = "No contact " & Tag
                                      f.BeginInvoke(New Action(Sub() Handler(f, "cmdSave_Click")))
                                      Return True
                                  End If
                                  Return ReportScreenTests.Record(Seen)(f)
                              End Function
            Window.Watch(Sub() Edit.ShowDialog(frmBondEdit.Mode.Edit))
            Assert.True(Filled, String.Join(vbLf, Seen))
        Finally
            Edit.Dispose()
            Window.Close()
        End Try
        Dim Details As New TransactionDetailList
        Details.DBFind(Bonds, TransactionDetailList.DBFindListEnum.ByTransactionID)
        Dim Detail As TransactionDetail = Details.Find(TransactionDetailList.FindEnum.ByTransactionID, BondID)
        Assert.True(Detail.Condition1)
        Assert.False(Detail.Condition2)
        Assert.True(Detail.Condition3)
        Assert.Equal("No contact " & Tag, Detail.CustomCondition)
    End Sub

End Class
