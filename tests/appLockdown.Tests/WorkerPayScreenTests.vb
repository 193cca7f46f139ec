' Tests the resident worker pay screen and the job assignment kiosk against real database rows. A
' shared helper builds a resident with a job, a pay grade at 300 cents a day and an assignment
' with 3 unpaid days. The pay screen tests open Worker Pay through the main form's menu and read
' either its grid or the worker's balance. The kiosk tests show frmJobAssignmentKioskMain and feed
' it two barcode scans, a pay grade's and then a resident's, by raising Enter on its barcode box.
' They then check the grid row shown for the scanned resident.
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Residents › Resident Payroll › Worker Pay, clicked through Form1's own handler, lists the
''' facility's workers: a resident assigned to a job with unpaid days shows with the job, the pay
''' grade and the days.
''' </summary>
<Collection("Program")>
Public Class WorkerPayScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub WorkerPayListsTheFacilitysWorkers()
        Dim Worker As FinancialEntity = NewWorker()
        Dim Window As New ScreenEntries
        Try
            Dim Shown As New List(Of String)
            ' Records the title of every form that appears, so the empty check below means opening
            ' the screen showed none.
            Window.OnDialog = Function(f As Form)
                                  Shown.Add(f.Text)
                                  Return False
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Worker Pay"))
            Assert.Empty(Shown)
            Dim Screen As ucSimpleWorkerPayment = DirectCast(Window.TopScreen(), ucSimpleWorkerPayment)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridAssignments")
            ' Rows are read by index. Single fails unless exactly one row holds the worker's
            ' EntityID.
            Dim Row As UltraGridRow = Enumerable.Range(0, Grid.Rows.Count).Select(Function(i) Grid.Rows(i)).Single(Function(r) CInt(r.Cells("EntityID").Value) = Worker.EntityID)
            Assert.False(Row.Hidden)
            Assert.Equal(Worker.Name, CStr(Row.Cells("Resident").Value))
            ' The job name, grade name and day count checked here are the values NewWorker stores.
            Assert.Equal("LAUNDRY", CStr(Row.Cells("JobName").Value))
            Assert.Equal("WASHER", CStr(Row.Cells("Paygrade").Value))
            Assert.Equal(3, CInt(Row.Cells("UnpaidDaysWorked").Value))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WorkerPayPaysTheWorkersAndPrintsTheirReceipts()
        ' A new site fund is made the resident worker fund for this test. LoadSiteFunds runs first
        ' so the global list holds it.
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("PAY" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 5000)
        Globals.GlobalSettings.LoadSiteFunds()
        Globals.GlobalSettings.UserOptions.ResidentWorkerFundID = Fund.EntityID
        ' Receipt printing is switched on here and off again in the Finally block.
        Globals.GlobalSettings.UserOptions.ResidentPayrollReceiptPrint = True
        Dim Worker As FinancialEntity = NewWorker()
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Worker Pay"))
            Dim Screen As ucSimpleWorkerPayment = DirectCast(Window.TopScreen(), ucSimpleWorkerPayment)
            ' Pay, Yes and Yes: the batch (today's period, one day) is paid and a receipt printed for
            ' each worker paid.
            Dim Messages As New List(Of String)
            ' Every dialog goes through the shared Yes helper, which also collects the message
            ' texts asserted below.
            Window.OnDialog = Function(f As Form) ResidentBillingScreenTests.AnswerYes(f, Messages)
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdPay").PerformClick())
            ' The receipt message must appear, and the no-receipts message must not.
            Assert.Contains("Printing receipts for the resident.", Messages)
            Assert.DoesNotContain("There are no receipts to print.", Messages)
            ' 300 cents is one day at the grade's daily rate of 300, not the three unpaid days,
            ' matching the batch's one-day period.
            Assert.Equal(300, Worker.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Globals.GlobalSettings.UserOptions.ResidentPayrollReceiptPrint = False
            Window.Close()
        End Try
    End Sub

    ''' <summary>A resident of the facility assigned to a job with 3 unpaid days, $3.00 a day.</summary>
    Private Shared Function NewWorker() As FinancialEntity
        ' The job and the assignment are tied to the current facility, whose workers the Worker
        ' Pay screen lists.
        Dim Facility As Integer = Globals.GlobalSettings.CurrentFacility.FacilityID
        Dim Worker As FinancialEntity = OpenSite.OpenEntity("WRK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "LAUNDRY"
        Job.IsActive = True
        Job.DefaultDays = 5
        Job.FacilityID = Facility
        Job.DBNew()
        Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
        Grade.JobID = Job.ResidentWorkerJobID
        Grade.Name = "WASHER"
        Grade.GradeLevel = 1
        ' Daily rate in cents: 300 is $3.00 a day.
        Grade.PayRateDaily = 300
        Grade.IsActive = True
        Grade.DBNew()
        ' The assignment is created through the resident and stored only after its unpaid days are
        ' set, so DBNew writes 3.
        Dim Assignment As JobAssignment = Worker.CreateJobAssignment(Job, Grade, Facility)
        Assignment.UnpaidDaysWorked = 3
        Assignment.DBNew(Nothing)
        Return Worker
    End Function

    ''' <summary>
    ''' The job assignment kiosk (-JOBASSIGNKIOSK) opens on the day's assignments of its station
    ''' with none shown until a job is scanned: every row is hidden, the current one too. A pay
    ''' grade's scan then a resident's checks the resident in, shown named and working.
    ''' </summary>
    <Fact>
    Public Sub TheJobAssignmentKioskChecksInTheScannedResidentsOfTheScannedJob()
        Dim Facility As Integer = Globals.GlobalSettings.CurrentFacility.FacilityID
        Dim Worker As FinancialEntity = OpenSite.OpenEntity("JAK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "KITCHEN"
        Job.IsActive = True
        Job.FacilityID = Facility
        Job.DBNew()
        Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
        Grade.JobID = Job.ResidentWorkerJobID
        Grade.Name = "COOK"
        Grade.IsActive = True
        Grade.DBNew()
        Dim Assignment As JobAssignment = Worker.CreateJobAssignment(Job, Grade, Facility)
        Assignment.DBNew(Nothing)
        ' A second resident, named by a random eight-digit number, who has no assignment; the
        ' scans below check this one in.
        Dim Newcomer As FinancialEntity = OpenSite.OpenEntity(New Random().Next(10000000, 99999999).ToString, FinancialEntity.EntityGroupEnum.Resident, 0)

        Dim Kiosk As New frmJobAssignmentKioskMain
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            ' Show runs inside Watch, so any dialog raised while the kiosk loads is recorded.
            Window.Watch(AddressOf Kiosk.Show)
            Assert.Empty(Seen)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Kiosk, "gridJobs")
            Dim Rows As List(Of UltraGridRow) = Enumerable.Range(0, Grid.Rows.Count).Select(Function(i) Grid.Rows(i)).ToList
            ' The existing worker's assignment is loaded into the grid, yet every row, that one
            ' included, starts hidden.
            Assert.Contains(Rows, Function(r) CInt(r.Cells("JobAssignmentID").Value) = Assignment.JobAssignmentID)
            Assert.All(Rows, Sub(r) Assert.True(r.Hidden))
            Dim Box As TextBox = MainWindowTests.Find(Of TextBox)(Kiosk, "txtBarcode")
            ' The pay grade barcode, made of the PG prefix and the grade's PayGradeID, is scanned
            ' before the resident's ID string.
            For Each Scan As String In {"PG" & Grade.PayGradeID, Newcomer.ResidentIDString}
                Box.Text = Scan
                ' OnKeyPress is protected on Control, so it is invoked by reflection with an Enter
                ' key to raise the box's KeyPress as a scanner would.
                Window.Watch(Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyPressEventArgs(ChrW(Keys.Enter))}))
            Next
            Assert.Empty(Seen)
            ' The mode label shows the scanned job's name and the grade's name joined by a colon.
            Assert.Equal("KITCHEN: COOK", MainWindowTests.Find(Of Control)(Kiosk, "lblModeText").Text)
            Dim Shown As UltraGridRow = Enumerable.Range(0, Grid.Rows.Count).Select(Function(i) Grid.Rows(i)).Single(Function(r) CInt(r.Cells("EntityID").Value) = Newcomer.EntityID)
            Assert.False(Shown.Hidden)
            Assert.Equal("Working", CStr(Shown.Cells("JobStatus").Value))
            ' Only the end of the resident name cell is checked: a colon, a space and the
            ' resident's ID string.
            Assert.EndsWith(": " & Newcomer.ResidentIDString, CStr(Shown.Cells("ResidentName").Value))
        Finally
            ' The kiosk is created outside ScreenEntries, so it is disposed here as well as
            ' closing the window.
            Kiosk.Dispose()
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A pay grade, its job and a resident all made after the kiosk opened are found in the
    ''' database on their scans: the resident is checked in and shown working.
    ''' </summary>
    <Fact>
    Public Sub TheJobAssignmentKioskChecksInAResidentToAPayGradeMadeAfterItOpened()
        Dim Kiosk As New frmJobAssignmentKioskMain
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            ' The kiosk is shown before the job, grade and resident exist, so the scans can only
            ' find them by looking them up in the database.
            Window.Watch(AddressOf Kiosk.Show)
            Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
            Job.Name = "BAKERY"
            Job.IsActive = True
            Job.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
            Job.DBNew()
            Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
            Grade.JobID = Job.ResidentWorkerJobID
            Grade.Name = "BAKER"
            Grade.IsActive = True
            Grade.DBNew()
            Dim Newcomer As FinancialEntity = OpenSite.OpenEntity(New Random().Next(10000000, 99999999).ToString, FinancialEntity.EntityGroupEnum.Resident, 0)

            Dim Box As TextBox = MainWindowTests.Find(Of TextBox)(Kiosk, "txtBarcode")
            For Each Scan As String In {"PG" & Grade.PayGradeID, Newcomer.ResidentIDString}
                Box.Text = Scan
                Window.Watch(Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyPressEventArgs(ChrW(Keys.Enter))}))
            Next
            Assert.Empty(Seen)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Kiosk, "gridJobs")
            ' The newcomer must now have exactly one grid row, visible and marked Working.
            Dim Shown As UltraGridRow = Enumerable.Range(0, Grid.Rows.Count).Select(Function(i) Grid.Rows(i)).Single(Function(r) CInt(r.Cells("EntityID").Value) = Newcomer.EntityID)
            Assert.False(Shown.Hidden)
            Assert.Equal("Working", CStr(Shown.Cells("JobStatus").Value))
        Finally
            Kiosk.Dispose()
            Window.Close()
        End Try
    End Sub

End Class
