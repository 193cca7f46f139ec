Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Viewer.Win
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' The resident balance report run from the resident report screen (ucResBalancePrinting, opened
''' from its main-window entry): its View button runs rptResidentBalances over the residents of
''' the chosen list type and sort into the report viewer.
''' </summary>
<Collection("Program")>
Public Class ResidentBalanceReportTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub BalanceReportListsTheResidentsWithTheirBalances()
        OpenSite.OpenEntity("Whitcombe", FinancialEntity.EntityGroupEnum.Resident, 56789)
        OpenSite.OpenEntity("Balfour", FinancialEntity.EntityGroupEnum.Resident, 1234)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "ResidentReports"))
            Dim Screen As Control = Window.TopScreen()
            Assert.IsType(Of ucResBalancePrinting)(Screen)
            ' Current residents, by name, the balances by ID report.
            MainWindowTests.Find(Of UltraComboEditor)(Screen, "cmbListType").SelectedIndex = 1
            MainWindowTests.Find(Of UltraOptionSet)(Screen, "optSort").CheckedIndex = 1
            MainWindowTests.Find(Of CheckBox)(Screen, "chkBalanceByID").Checked = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())

            Dim Viewer As Control = Window.TopScreen()
            Assert.True(TypeOf Viewer Is ucReportViewer, "View showed " & If(Viewer Is Nothing, "nothing", Viewer.GetType.Name) & " " & String.Join("; ", Seen))
            Dim Document As SectionDocument = MainWindowTests.Find(Of Viewer)(Viewer, "Viewer1").Document
            Dim Text As String = String.Join(vbLf, Document.Pages.Select(Function(p) p.GetText()))
            Dim Lines As String() = Text.Split(CChar(vbLf))
            Assert.True(Lines.Any(Function(l) l.Contains("Balfour")) AndAlso Lines.Any(Function(l) l.Contains("Whitcombe")), Text & " " & String.Join("; ", Seen))
            Dim Balfour As String = Lines.First(Function(l) l.Contains("Balfour"))
            Dim Whitcombe As String = Lines.First(Function(l) l.Contains("Whitcombe"))
            Assert.Contains("12.34", Balfour)
            Assert.Contains("567.89", Whitcombe)
            ' By name: Balfour comes before Whitcombe.
            Assert.True(Array.IndexOf(Lines, Balfour) < Array.IndexOf(Lines, Whitcombe), Text)
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The balance roster of the current residents by housing: a resident below zero is listed with
    ''' his balance, also when the resident before him in his housing has nothing and is left out.
    ''' </summary>
    <Fact>
    Public Sub BalanceRosterListsAResidentBelowZeroAfterOneLeftOut()
        Dim Name As String = "BRZ" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Empty As FinancialEntity = OpenSite.OpenEntity("A" & Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Owing As FinancialEntity = OpenSite.OpenEntity("B" & Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        For Each Resident As FinancialEntity In {Empty, Owing}
            Resident.Location1 = "Z" & Name
            Resident.AllowNegativeBalance = Resident Is Owing
            Resident.DBUpdate()
        Next
        Owing.BillInternal(Nothing, Fund, 250, "Soap", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "ResidentReports"))
            Dim Screen As Control = Window.TopScreen()
            MainWindowTests.Find(Of UltraComboEditor)(Screen, "cmbListType").SelectedIndex = 1
            MainWindowTests.Find(Of CheckBox)(Screen, "chkBalanceByID").Checked = False
            MainWindowTests.Find(Of CheckBox)(Screen, "chkBalanceRoster").Checked = True
            Try
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Finally
                MainWindowTests.Find(Of CheckBox)(Screen, "chkBalanceRoster").Checked = False
            End Try
            Dim Viewer As Control = Window.TopScreen()
            Assert.True(TypeOf Viewer Is ucReportViewer, "View showed " & If(Viewer Is Nothing, "nothing", Viewer.GetType.Name) & " " & String.Join("; ", Seen))
            Dim Text As String = String.Join(vbLf, MainWindowTests.Find(Of Viewer)(Viewer, "Viewer1").Document.Pages.Select(Function(p) p.GetText()))
            Dim Line As String = Text.Split(CChar(vbLf)).FirstOrDefault(Function(l) l.Contains("B" & Name))
            Assert.True(Line IsNot Nothing, Text)
            Assert.Contains("2.50", Line)
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Last Month on the resident report screen, picked where dates are written day first (en-GB),
    ''' sets the range to the first and the last day of last month.
    ''' </summary>
    <Fact>
    Public Sub LastMonthIsTheWholeOfLastMonthWhereDatesAreWrittenDayFirst()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "ResidentReports"))
            Dim Screen As Control = Window.TopScreen()
            Assert.IsType(Of ucResBalancePrinting)(Screen)
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            Dim Dates As UltraComboEditor = MainWindowTests.Find(Of UltraComboEditor)(Screen, "cmbQuickDates")
            Dates.SelectedItem = Dates.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) i.DisplayText = "Last Month")
            Dim First As New Date(Today.AddMonths(-1).Year, Today.AddMonths(-1).Month, 1)
            Assert.Equal(First, CDate(MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(Screen, "dtStartDate").Value).Date)
            Assert.Equal(First.AddMonths(1).AddDays(-1), CDate(MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(Screen, "dtEndDate").Value).Date)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Print runs the report and starts its document on the report's printer with the pages it
    ''' made (under Mono with no printer installed the job goes no further than its start).
    ''' </summary>
    <Fact>
    Public Sub PrintStartsTheReportsDocumentWithItsPages()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("Hargreave", FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        Dim Report As New rptResidentLocations With {.Residents = Residents, .Title = "Resident Locations", .SubTitle = ""}
        Dim Started As String = Nothing
        AddHandler Report.Document.Printer.BeginPrint, Sub(s, e) Started = String.Join(vbLf, Report.Document.Pages.Select(Function(p) p.GetText()))
        modPrinting.ShowReport(modPrinting.ViewPrintEnum.Print, Report)
        Assert.NotNull(Started)
        Assert.Contains("Hargreave", Started)
    End Sub

    ''' <summary>
    ''' Duplicate Residents over two residents sharing a name and, after them, a resident whose name
    ''' no one shares (the groups the resident report screen hands it): the pair is listed once.
    ''' </summary>
    <Fact>
    Public Sub DuplicateResidentsListAPairOnce()
        Dim Name As String = "DUP" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Groups As New Dictionary(Of String, List(Of FinancialEntity))
        Groups(Name) = {OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 0), OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 0)}.ToList
        Groups("O" & Name) = {OpenSite.OpenEntity("O" & Name, FinancialEntity.EntityGroupEnum.Resident, 0)}.ToList
        Dim Report As New rptDuplicateResidents With {.DuplicateSelectors = ucResBalancePrinting.DuplicateSelectors.Name, .Title = "Duplicate Residents", .SubTitle = ""}
        Report.DuplicateResidents = Groups
        Report.Run()
        Dim Text As String = String.Join(vbLf, Report.Document.Pages.Select(Function(p) p.GetText()))
        Assert.Equal(2, Text.Split(CChar(vbLf)).Count(Function(l) l.Contains(Name) AndAlso Not l.Contains("O" & Name)))
    End Sub

    ''' <summary>
    ''' The official certificate of a resident booked a year ago, over the default six months that
    ''' end today: the average monthly deposits are the deposits of those six months divided by about
    ''' six, not by the seven calendar months the window touches.
    ''' </summary>
    <Fact>
    Public Sub TheCertificateAveragesTheDepositsOverTheSixMonths()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("CPA" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 60000)
        Resident.DateOpened = Date.Today.AddYears(-1)
        Resident.DBUpdate()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        Dim EndDate As Date = Date.Today.AddDays(1).AddSeconds(-1)
        Dim Report As New rptCertificateOfPrisonerAccount With {.EndDate = EndDate, .Duration = 6, .StartDate = EndDate.AddMonths(-6)}
        Report.Entities = Residents
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Report.Run()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
        End Try
        Dim Text As String = String.Join(vbLf, Report.Document.Pages.Select(Function(p) p.GetText()))
        ' $600.00 over six months is $100.00 a month (a little less, as the window is a few days
        ' over six months); over seven it would be $85.71.
        Dim Deposits As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(Text, "DEPOSITS were\s+\$([0-9.]+)")
        Assert.True(Deposits.Success, Text)
        Dim Average As Decimal = Decimal.Parse(Deposits.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
        Assert.True(Average > 95D AndAlso Average <= 100D, Text)
    End Sub

    ''' <summary>
    ''' Debt Letters on the resident report screen, for residents of whom only one has a payment
    ''' plan: each gets a letter, and the plan's payment is merged into the letter of its resident
    ''' though a resident without a plan comes before him.
    ''' </summary>
    <Fact>
    Public Sub DebtLettersMergeThePlanOfAResidentListedAfterOneWithoutAPlan()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("DLF" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim NoPlan As FinancialEntity = OpenSite.OpenEntity("DLA" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim WithPlan As FinancialEntity = OpenSite.OpenEntity("DLB" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        For Each r As FinancialEntity In {NoPlan, WithPlan}
            r.BillInternal(Nothing, Fund, 4000, "Medical", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Next
        Dim Address As Contact = New ContactList().NewContact
        Address.EntityID = WithPlan.EntityID
        Address.Type = Contact.ContactType.Primary
        Address.DBNew()
        Dim Plan As PaymentPlan = New PaymentPlanList().NewPaymentPlan
        Plan.EntityID = CInt(WithPlan.EntityID)
        Plan.PaymentAmount = 1234
        Plan.DatePlanStart = Date.Today
        Plan.DayDue = 1
        Plan.InmateContactID = CInt(Address.ContactID)
        Plan.InitialDebtAmount = 4000
        Plan.IsConfirmed = True
        Plan.DBUpdate()
        Dim Template As String = Path.Combine(Path.GetTempPath, "DebtLetter" & Tag & ".rtf")
        File.WriteAllText(Template, "{\rtf1 Letter to !ResLastName: plan payment !PlanPayment.}")
        Dim SavedHeader As String = Globals.GlobalSettings.UserOptions.DebtLetter2HeaderFile
        Globals.GlobalSettings.UserOptions.DebtLetter2HeaderFile = Template
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "ResidentReports"))
            Dim Screen As Control = Window.TopScreen()
            Assert.IsType(Of ucResBalancePrinting)(Screen)
            ' Current residents, by name: NoPlan's letter comes first.
            MainWindowTests.Find(Of UltraComboEditor)(Screen, "cmbListType").SelectedIndex = 1
            MainWindowTests.Find(Of UltraOptionSet)(Screen, "optSort").CheckedIndex = 1
            MainWindowTests.Find(Of UltraCheckEditor)(Screen, "chkDebtLetters").Checked = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())

            Dim Viewer As Control = Window.TopScreen()
            Assert.True(TypeOf Viewer Is ucReportViewer AndAlso Seen.Count = 0, "View showed " & If(Viewer Is Nothing, "nothing", Viewer.GetType.Name) & " " & String.Join("; ", Seen))
            Dim Lines As String() = String.Join(vbLf, MainWindowTests.Find(Of Viewer)(Viewer, "Viewer1").Document.Pages.Select(Function(p) p.GetText())).Split(CChar(vbLf))
            Dim Text As String = String.Join(vbLf, Lines)
            Assert.True(Lines.Any(Function(l) l.Contains("Letter to " & NoPlan.LastName & ": plan payment !PlanPayment")), Text)
            Assert.True(Lines.Any(Function(l) l.Contains("Letter to " & WithPlan.LastName & ": plan payment") AndAlso l.Contains("12.34")), Text)
        Finally
            Globals.GlobalSettings.UserOptions.DebtLetter2HeaderFile = SavedHeader
            File.Delete(Template)
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

End Class
