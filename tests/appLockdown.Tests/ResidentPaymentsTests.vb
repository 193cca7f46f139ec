' Drives the resident account screen through the running program to check scheduled money. It
' covers recurring payments posted by the daily run, a restitution debt kept through that run, a
' released resident's payment plan saved, printed and viewed, and a payroll pay stub. Each test
' makes its own fund and resident, named with a random six-character suffix so names differ
' between runs. It opens the screen with ResidentBillingScreenTests.OpenResidentScreen and loads
' the resident by invoking the screen's private find-dropdown handler by reflection. Dialogs
' raised inside Window.Watch go to Window.OnDialog, where returning True keeps a dialog open and
' False lets it be closed, and each test closes its window in Finally.
Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A resident's scheduled money on the resident account screen: recurring payments made with the
''' Payments tab's New and posted by the daily run (F4 on the main window), and a released
''' resident's payment plan made with Plan Agreement Form and its contact dialog, printed and viewed, and the pay stub
''' of a payroll payment chosen in the resident's transactions.
''' </summary>
<Collection("Program")>
Public Class ResidentPaymentsTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub TwoRecurringPaymentsSavedOnTheResidentScreenArePostedByTheDailyRun()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("RPF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        ' Site funds are reloaded into the global settings after the new fund is made, so the
        ' payment dialog can find it by ID.
        Globals.GlobalSettings.LoadSiteFunds()
        ' The resident starts with 2000 cents ($20.00), the base for the balance checked after the
        ' daily run.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RPR" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            ' Invokes the private handler the find box raises, with the new resident and True, so
            ' the screen loads that account without typing into the find box.
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Payments")

            ' $5.00 and $3.00 a month to the fund, from today (the dialog's default), through New's dialog.
            Dim Messages As New List(Of String)
            ' Amounts are in cents: 500 and 300 are the $5.00 and $3.00 payments.
            For Each Amount As Integer In {500, 300}
                ' SaveDialog fills each frmPayment with the lambda and saves it, with Messages
                ' collecting what it reports. OnDialog is replaced on each pass, so the lambda
                ' sets the current loop amount.
                Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmPayment)(
                    Sub(f)
                        MainWindowTests.Find(Of ucAccountFind)(f, "ucPayAccount").FindSiteFund(CInt(Fund.EntityID))
                        MainWindowTests.Find(Of ucIntegerEdit)(f, "nmAmount").Value = Amount
                    End Sub, Messages)
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdNewPayment").PerformClick())
            Next
            ' No message may have come up, and the grid must hold exactly the two saved payments.
            Assert.Empty(Messages)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridPayments")
            Assert.Equal(2, Grid.Rows.Count)

            ' The daily run posts the first installment of each: $8.00 billed to the fund.
            Globals.GlobalSettings.System.LastDailyMaintenance = Date.Today.AddDays(-1)
            ' With the last maintenance dated yesterday, the main form's private KeyDown handler
            ' is invoked with F4 as a key press would be, and the run stamps today's date when it
            ' is done.
            Window.Watch(Sub() GetType(Form1).GetMethod("Form1_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window.MainForm, {Window.MainForm, New KeyEventArgs(Keys.F4)}))
            Assert.Equal(Date.Today, Globals.GlobalSettings.System.LastDailyMaintenance)
            ' 2000 − 500 − 300 = 1200 cents left after one installment of each payment.
            Assert.Equal(1200, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheDailyRunKeepsTheRestitutionDebtOfAResidentBookedInAgain()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("RWF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Globals.GlobalSettings.LoadSiteFunds()
        ' Released 40 days ago and booked in again today, he owes $40.00 restitution.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RWR" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' Closing, backdating DateClosed by 40 days, saving and reopening makes a resident
        ' released 40 days ago and booked in again.
        Resident.CloseEntity()
        Resident.DateClosed = Date.Today.AddDays(-40)
        Resident.DBUpdate()
        Resident.ReopenEntity()
        ' The 4000-cent ($40.00) restitution bill's ID is kept so the bill can be read back after
        ' the run.
        Dim BillID As Long = Resident.BillInternal(Nothing, Fund, 4000, "Restitution", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        ' Both options are saved here and restored in Finally, so the write-off setting and fund
        ' chosen for this test do not carry into the other tests of the Program collection.
        Dim SavedWriteoff As Boolean = Globals.GlobalSettings.UserOptions.AutomaticRestitutionWriteoff
        Dim SavedFund As Integer = Globals.GlobalSettings.UserOptions.WVRestitutionFundID
        Globals.GlobalSettings.UserOptions.AutomaticRestitutionWriteoff = True
        ' The restitution fund is pointed at this test's fund, the one the bill was made to.
        Globals.GlobalSettings.UserOptions.WVRestitutionFundID = CInt(Fund.EntityID)
        Dim Window As New ScreenEntries
        Try
            ' Dated yesterday so that F4 runs the daily maintenance, as in the recurring-payment
            ' test.
            Globals.GlobalSettings.System.LastDailyMaintenance = Date.Today.AddDays(-1)
            Window.Watch(Sub() GetType(Form1).GetMethod("Form1_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window.MainForm, {Window.MainForm, New KeyEventArgs(Keys.F4)}))
            Assert.Equal(Date.Today, Globals.GlobalSettings.System.LastDailyMaintenance)
            Dim Bills As New TransactionList
            ' The bill is read back by ID, and a ClrAmount of 0 is what this test takes as the
            ' debt still owed after the run.
            Bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
            Assert.Equal(0L, CLng(Bills(0).ClrAmount))
        Finally
            Globals.GlobalSettings.UserOptions.AutomaticRestitutionWriteoff = SavedWriteoff
            Globals.GlobalSettings.UserOptions.WVRestitutionFundID = SavedFund
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub APaymentPlanIsSavedForAReleasedResidentWithTheContactEnteredInItsDialog()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("PPF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PPR" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' The resident is billed $40.00 and then closed, so he is released owing that debt, which
        ' View Plan later shows as 40.00.
        Resident.BillInternal(Nothing, Fund, 4000, "Medical", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Resident.CloseEntity()
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})

            ' The plan tasks' New opens the agreement: $10.00 a month; its Save asks for the
            ' resident's address first, then the plan is printed and confirmed as signed.
            Dim Messages As New List(Of String)
            ' A dialog already answered is left to close itself, and closed after 6 s; the plan
            ' tasks close once the agreement has.
            Dim Done As New Dictionary(Of Form, Integer)
            ' NewClicked tells the plan tasks' first appearance, where New is pressed, from later
            ' ones, where the form is only held open.
            Dim NewClicked As Boolean = False
            Window.OnDialog = Function(f As Form)
                                  Dim Button As String = "cmdSave"
                                  If TypeOf f Is frmPaymentPlanTasks Then
                                      ' The form is kept open (True) while no agreement in Done
                                      ' has been hidden. Once the saved agreement is no longer
                                      ' visible, False lets the tasks close.
                                      If NewClicked Then Return Not Done.Keys.OfType(Of frmPlanAgreement).Any(Function(a) Not a.Visible)
                                      NewClicked = True
                                      Button = "cmdNew"
                                  ElseIf Done.ContainsKey(f) Then
                                      ' Each later callback for an answered dialog counts up, and
                                      ' at 40 it returns False. With the 6 s in the comment above,
                                      ' that is about 150 ms a call.
                                      Done(f) += 1
                                      Return Done(f) < 40
                                  ElseIf TypeOf f Is frmShortContactEdit Then
                                      ' Fills the contact dialog's home address and birthday; the
                                      ' street and city are checked later in the saved contact and
                                      ' in the printed plan.
                                      For Each Box As String() In {({"txtHomeStreet", "12 Main St"}), ({"txtHomeCity", "Springfield"}), ({"txtHomeState", "IL"}), ({"txtHomeZIP", "62701"}), ({"dtBirthDay", "01/02/1980"})}
                                          MainWindowTests.Find(Of Control)(f, Box(0)).Text = Box(1)
                                      Next
                                  ElseIf TypeOf f Is frmPlanAgreement Then
                                      ' 1000 cents is the $10.00 monthly amount asserted on the
                                      ' plan and found in the report.
                                      MainWindowTests.Find(Of ucIntegerEdit)(f, "nmMonthlyPayAmount").Value = 1000
                                  Else
                                      ' Any other dialog, such as the signing question, is
                                      ' answered Yes with its text recorded, and it is not entered
                                      ' in Done.
                                      Return ResidentBillingScreenTests.AnswerYes(f, Messages)
                                  End If
                                  ' Each dialog handled here is entered in Done before its button
                                  ' is pressed, so any further callback for it only counts toward
                                  ' closing.
                                  Done.Add(f, 0)
                                  Dim Press As Button = MainWindowTests.Find(Of Button)(f, Button)
                                  ' The press is posted with BeginInvoke, so this callback returns
                                  ' before the click runs on the form's thread and opens the next
                                  ' dialog.
                                  f.BeginInvoke(New Action(AddressOf Press.PerformClick))
                                  Return True
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Plan Agreement Form"))
            ' The signing question must be the only message, so no error dialog came up during the
            ' save.
            Assert.Equal({"Did the resident sign the payment plan confirming it?"}, Messages)
            Dim Plan As PaymentPlan = Resident.GetActivePaymentPlan
            Assert.Equal(1000, Plan.PaymentAmount)
            Assert.True(Plan.IsConfirmed)
            Dim Address As New ContactList
            ' The contact saved from the dialog is looked up by the plan's InmateContactID.
            Address.DBFind(ContactList.DBFindEnum.ByID, Plan.InmateContactID)
            Assert.Equal("12 Main St", Address.Item(0).HomeStreet)
            ' The agreement's print job started at the save (its only notice is of the printer this
            ' machine lacks), and View Plan shows it with the resident, the amounts and his address.
            For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                ' Each popup still open must be the printer notice, and it is closed so the View
                ' Plan pass does not meet it.
                Assert.Contains("No printers are installed", Popup.Message)
                Popup.Close()
            Next
            ' On the second pass the plan tasks press View Plan, and every other dialog is
            ' recorded by ReportScreenTests.Record.
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmPaymentPlanTasks Then Return ReportScreenTests.Record(Messages)(f)
                                  Dim View As Button = MainWindowTests.Find(Of Button)(f, "cmdViewPlan")
                                  f.BeginInvoke(New Action(AddressOf View.PerformClick))
                                  Return True
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Plan Agreement Form"))
            ' View Plan must leave the report viewer as the top screen.
            Dim Viewer As ucReportViewer = Assert.IsType(Of ucReportViewer)(Window.TopScreen())
            ' The text of all rendered pages is joined with spaces, so each expected part can be
            ' searched for in one string.
            Dim Text As String = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Viewer, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            ' The last name, the $10.00 payment, the $40.00 billed, and the street and city
            ' entered in the contact dialog.
            For Each Part As String In {Resident.LastName, "10.00", "40.00", "12 Main St", "Springfield"}
                Assert.True(Text.Contains(Part), Part & " not in: " & Text)
            Next
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A released resident's new payment plan, from the plan tasks' New: its agreement proposes
    ''' today's day of the month as the due day (the 28th from the 28th on), and the first payment on
    ''' that day next month.
    ''' </summary>
    <Fact>
    Public Sub ANewPaymentPlanIsProposedDueOnTodaysDayOfTheMonth()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("PPF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PPD" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Resident.BillInternal(Nothing, Fund, 4000, "Medical", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Resident.CloseEntity()
        Dim Window As New ScreenEntries
        ' Proposed takes the due day and first pay date read from the agreement. Shown collects
        ' any exception or unexpected dialog to explain a failure.
        Dim Proposed As New List(Of Object)
        Dim Shown As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            Dim NewClicked As Boolean = False
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmPaymentPlanTasks Then
                                      ' Kept open until the agreement is read, then closed.
                                      If NewClicked Then Return Proposed.Count = 0
                                      ' The first sight of the tasks presses New. Later callbacks
                                      ' keep the tasks open until Proposed is filled, then return
                                      ' False so the tasks close.
                                      NewClicked = True
                                      Dim Press As Button = MainWindowTests.Find(Of Button)(f, "cmdNew")
                                      f.BeginInvoke(New Action(AddressOf Press.PerformClick))
                                      Return True
                                  ElseIf TypeOf f Is frmPlanAgreement Then
                                      ' Only the first sight of the agreement is read. A read that
                                      ' throws leaves Proposed short and puts the exception in
                                      ' Shown.
                                      If Proposed.Count = 0 Then
                                          Try
                                              Proposed.Add(CInt(MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbDueDate").SelectedItem.DataValue))
                                              Proposed.Add(CDate(MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtFirstPayDate").Value).Date)
                                          Catch ex As Exception
                                              Shown.Add(ex.ToString)
                                          End Try
                                      End If
                                      ' The agreement is closed without pressing Save once its
                                      ' proposals are read.
                                      f.Close()
                                      Return True
                                  End If
                                  ' Any other dialog is recorded with its type and title, and
                                  ' False has it closed.
                                  Shown.Add(f.GetType.Name & ":" & f.Text)
                                  Return False
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Plan Agreement Form"))
        Finally
            Window.Close()
        End Try
        ' Example: on January 31 the day is 28 and NextMonth falls in February, so February 28 is
        ' expected; on March 15 the day is 15 and April 15 is expected.
        Dim Day As Integer = Math.Min(Date.Today.Day, 28)
        Dim NextMonth As Date = Date.Today.AddMonths(1)
        ' The count is checked first, so a missed read fails with the collected messages rather
        ' than as a bare mismatch.
        Assert.True(Proposed.Count = 2, String.Join(vbLf, Shown))
        ' Both values are boxed to Object so they compare with the list's Object items.
        Assert.Equal({CObj(Day), CObj(New Date(NextMonth.Year, NextMonth.Month, Day))}, Proposed)
    End Sub

    <Fact>
    Public Sub PayStubShowsTheStubOfThePayrollPaymentChosen()
        Dim Facility As Integer = Globals.GlobalSettings.CurrentFacility.FacilityID
        ' The fund starts with 5000 cents and the worker with 1000 cents.
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("PSF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 5000)
        Dim Worker As FinancialEntity = OpenSite.OpenEntity("PSW" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1000)
        ' A job and a 200-cent daily pay grade are saved so the worker can get an assignment with
        ' 2 unpaid days to be paid.
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "LIBRARY"
        Job.IsActive = True
        Job.FacilityID = Facility
        Job.DBNew()
        Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
        Grade.JobID = Job.ResidentWorkerJobID
        Grade.Name = "SHELVER"
        Grade.PayRateDaily = 200
        Grade.IsActive = True
        Grade.DBNew()
        Dim Assignment As JobAssignment = Worker.CreateJobAssignment(Job, Grade, Facility)
        Assignment.UnpaidDaysWorked = 2
        Assignment.DBNew(Nothing)
        Dim Assignments As New JobAssignmentsList
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.ByID, Assignment.JobAssignmentID, 0)
        ' Pays the assignment list by timesheets from the fund with today's dates; the payment it
        ' writes is the row selected below.
        FinancialEntity.PayrollPayments(Transaction.PayrollType.Timesheets, Nothing, Fund, "Payroll", CInt(OpenSite.Bank.BankAccountID), Assignments, Date.Today, Date.Today, Now, Now, "", True)
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Worker, True})

            ' The list selects its first transaction; the arrow keys move to the payroll payment.
            Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = MainWindowTests.Find(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Transactions")
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(MainWindowTests.Find(Of ucTransactionList)(Screen, "UcTransactionList1"), "gridTransactions")
            ' Single requires exactly one transaction row with a WriteAmount of 200, and its index
            ' is taken as the payroll payment's row.
            Dim Payroll As Integer = Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("WriteAmount").Value) = 200).Index
            Dim Press As Action(Of Keys) = Sub(Key) GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New KeyEventArgs(Key)})
            Grid.Focus()
            ' If the payroll row is first and already selected, Down then Up moves away and back
            ' so the selection changes onto it. Otherwise one Down moves from the first row, so
            ' the assertion holds only when the payroll row is first or second.
            If Payroll = 0 Then Press(Keys.Down)
            Press(If(Payroll = 0, Keys.Up, Keys.Down))
            Assert.Equal(Payroll, Grid.ActiveRow.Index)
            Dim Messages As New List(Of String)
            ' Any dialog raised by Pay Stub is recorded, and none may appear.
            Window.OnDialog = ReportScreenTests.Record(Messages)
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Pay Stub"))
            Assert.Empty(Messages)
            Dim Viewer As ucReportViewer = DirectCast(Window.TopScreen(), ucReportViewer)
            Dim Text As String = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Viewer, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            ' The report title and the worker's name must be in the rendered pages.
            Assert.Contains("Pay Stubs", Text)
            Assert.Contains(Worker.Name, Text)
        Finally
            Window.Close()
        End Try
    End Sub

End Class
