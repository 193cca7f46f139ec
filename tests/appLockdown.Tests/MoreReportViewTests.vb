Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Report screens' View buttons: the resident debt billing, account
''' invoices, credits and debit time reports of a fund, the
''' resident debt reports, the check listing, receipt by type, pay stub, unpaid pay stub (of a job
''' made inactive) and sales tax reports, and the user reports' searches by user, each showing a row
''' made here where it has one.
''' </summary>
<Collection("Program")>
Public Class MoreReportViewTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub MoreReportScreensViewTheirReports()
        Dim Name As String = "MRV" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' A resident paid in and billed by a fund; a resident with nothing to pay, whose bill goes
        ' to a collection fund as debt; phone time the first resident buys; an invoice of the fund's
        ' sales; a customer of the commissary with its price list.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Debtor As FinancialEntity = OpenSite.OpenEntity("D" & Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Collector As FinancialEntity = OpenSite.OpenEntity("C" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim BankID As Integer = CInt(OpenSite.Bank.BankAccountID)
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Resident.BillInternal(Nothing, Fund, 400, "Haircut", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now))
        Bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Debtor.BillInternal(Nothing, Fund, 300, "Damage", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now))
        Bills(0).DebtTransfer(Nothing, Bills(0), Collector, "", Date.Now, Date.Now, "")
        ' A released resident still owing the collection fund.
        Dim Former As FinancialEntity = OpenSite.OpenEntity("X" & Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Former.BillInternal(Nothing, Collector, 100, "Lost card", Transaction.BillTypeEnum.SalesFees, BankID, 0, Date.Now, Date.Now)
        Former.CloseEntity()
        Resident.BillInternal(Nothing, Fund, 200, "Phone time", Transaction.BillTypeEnum.PhoneTimePurchase, BankID, 0, Date.Now, Date.Now)
        Dim Customer As FinancialEntity = OpenSite.OpenEntity("S" & Name, FinancialEntity.EntityGroupEnum.Customer, 0)
        Dim Prices As New PriceList With {.Name = "S" & Name, .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Detail As New CustomerDetail With {.EntityID = Customer.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()
        Fund.GetOpenInvoice(Globals.GlobalSettings.Database, False, True, False, False, "", Nothing, Date.Now, Date.Now, BankID, 0)

        ' A worker owed pay for a job made inactive since he was assigned to it.
        Dim Worker As FinancialEntity = OpenSite.OpenEntity("W" & Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "J" & Name
        Job.IsActive = True
        Job.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
        Job.DBNew()
        Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
        Grade.JobID = Job.ResidentWorkerJobID
        Grade.Name = "G" & Name
        Grade.IsActive = True
        Grade.DBNew()
        Dim Assignment As JobAssignment = Worker.CreateJobAssignment(Job, Grade, Job.FacilityID)
        Assignment.UnpaidDaysWorked = 2
        Assignment.DBNew(Nothing)
        Job.IsActive = False
        Job.DBUpdate()

        ' The debit time summary reports on the site's phone card fund.
        Dim PhoneCardFund As Integer = Globals.GlobalSettings.UserOptions.PhoneCardFund
        Globals.GlobalSettings.UserOptions.PhoneCardFund = CInt(Fund.EntityID)

        Dim Window As New ScreenEntries
        Dim Failed As New List(Of String)
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            ' menu key | report screen | the check box of the report | the fund picked | text the report shows (a pattern)
            For Each Entry As String In {"Fund Reports|ucFundPrinting|chkResDebtBilling|C|D" & Name, "Fund Reports|ucFundPrinting|chkAccountInvoices|F|" & Date.Today.ToShortDateString & "\s+" & Regex.Escape(modMisc.MoneyFormat(0)),
                                          "Fund Reports|ucFundPrinting|chkDebitTimeSummary|C|Phone time",
                                          "Fund Reports|ucFundPrinting|chkAllResidentDebt|C|D" & Name, "Fund Reports|ucFundPrinting|chkResidentDebtBalance|C|D" & Name,
                                          "Fund Reports|ucFundPrinting|chkCurrentResidentDebt|C|D" & Name, "Fund Reports|ucFundPrinting|chkFormerResidentDebt|C|X" & Name,
                                          "Audit|ucAuditPrinting|chkCheckListing||Check", "Audit|ucAuditPrinting|chkReceiptByType||" & Name,
                                          "Payroll Reports|ucPayrollReports|chkPayStub||Pay Stub", "Payroll Reports|ucPayrollReports|chkPayStubByHousing||Pay Stub",
                                          "Payroll Reports|ucPayrollReports|chkUnpaidPayStubs||W" & Name,
                                          "UserReports|ucUserReports|chkUserAuthentications|-|Sign", "UserReports|ucUserReports|chkMoneyReceipts||" & Name,
                                          "UserReports|ucUserReports|chkBilling||D" & Name, "UserReports|ucUserReports|chkCashDisbursements||Cash",
                                          "UserReports|ucUserReports|chkChecks||Check",
                                          "INVSalesReports|ucINVSalesPrinting|chkSalesTax|S|S" & Name}
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Try
                    Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, p(0)))
                    Dim Screen As Control = Window.TopScreen()
                    If Screen Is Nothing OrElse Screen.GetType.Name <> p(1) Then
                        Failed.Add(Entry & ": showed " & If(Screen Is Nothing, "nothing", Screen.GetType.Name) & " " & String.Join("; ", Seen))
                        Continue For
                    End If
                    ' The fund screen reports on the fund picked in its account finder.
                    If p(1) = "ucFundPrinting" Then Screen.GetType.GetMethod("UcAccountFind1_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {If(p(3) = "C", Collector, Fund), True})
                    ' The user reports report on the user chosen, here the user who made the rows; with no
                    ' user chosen (-) the sign-ins are every user's.
                    If p(1) = "ucUserReports" AndAlso p(3) = "" Then
                        Dim Users As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbUsers")
                        For i As Integer = 0 To Users.Items.Count - 1
                            If DirectCast(Users.Items(i).DataValue, User).UserID = Globals.GlobalSettings.CurrentUser.UserID Then Users.SelectedIndex = i
                        Next
                    End If
                    ' The sales screen reports on the customer chosen.
                    If p(1) = "ucINVSalesPrinting" Then
                        Dim Customers As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbCustomers")
                        For i As Integer = 1 To Customers.Items.Count - 1
                            If DirectCast(Customers.Items(i).DataValue, FinancialEntity).EntityID = Customer.EntityID Then Customers.SelectedIndex = i
                        Next
                    End If
                    For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                        Box.Checked = Box.Name = p(2)
                    Next
                    Dim Earlier As frmMsgPopup() = Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                    Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                    For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).Except(Earlier).ToArray
                        Seen.Add("Exception " & Popup.Title)
                        Popup.Close()
                    Next
                    Dim Top As Control = Window.TopScreen()
                    Dim Text As String = ""
                    If TypeOf Top Is ucReportViewer Then Text = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
                    If Not Regex.IsMatch(Text, p(4)) OrElse Seen.Any(Function(d) d.Contains("Exception")) Then Failed.Add(Entry & ": View showed " & If(Top Is Nothing, "nothing", Top.GetType.Name) & " [" & Text & "] " & String.Join("; ", Seen))
                Catch ex As Exception
                    Failed.Add(Entry & ": " & ex.GetType.Name & " " & ex.Message & " " & ex.StackTrace.Split(CChar(vbLf)).FirstOrDefault)
                End Try
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Globals.GlobalSettings.UserOptions.PhoneCardFund = PhoneCardFund
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AllRepeatBillsSummaryListsABillWhoseFundAndUserAreGone()
        Dim Name As String = "RPT" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Bills As New SavedTransactionList
        Dim Bill As SavedTransaction = Bills.NewSavedTransaction
        Bill.Name = Name
        ' The fund the bill pays and the user it was kept for are no longer on file.
        Bill.EntityID = 999999999
        Bill.UserID = 999999
        Bill.Amount = 1250
        Bills.DBUpdate()
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Fund Reports"))
            Dim Screen As Control = Window.TopScreen()
            For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                Box.Checked = Box.Name = "chkAllRepeatBillsSummary"
            Next
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Dim Summary As ucAllRepeatBillsSummary = Assert.IsType(Of ucAllRepeatBillsSummary)(Window.TopScreen())
            Dim Value As Object = Nothing
            For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In MainWindowTests.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Summary, "gridRepeatBills").Rows
                If CStr(Row.Cells("Name").Value) = Name Then Value = Row.Cells("Value").Value
            Next
            Assert.Equal(12.5D, CDec(Value))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
