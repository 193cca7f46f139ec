''' <summary>
''' The banking, funds and financial entries of the main window: each opens its screen
''' or dialog.
''' </summary>
<Collection("Program")>
Public Class BankingScreensTests

    ''' <summary>
    ''' xUnit supplies the shared Program collection fixture through this parameter; the constructor
    ''' keeps nothing from it.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub EachBankingFundsAndFinancialEntryOpensItsScreen()
        ' A petty cash drawer, as the admin sets one up; Petty Cash Count counts it.
        Dim Drawers As New CashDrawerList
        Dim PettyCash As CashDrawer = Drawers.NewCashDrawer
        PettyCash.Name = "Petty Cash"
        ' The drawer is tied to the site's bank account before it is saved.
        PettyCash.BankAccountID = OpenSite.Bank.BankAccountID
        PettyCash.PettyCashDrawer = True
        PettyCash.DBNew()
        Globals.GlobalSettings.UserOptions.PettyCashDrawerID = PettyCash.CashDrawerID
        Dim Window As New ScreenEntries
        Try
            ' Fund groups open beside the main window (not as a dialog).
            Window.Click("M", "Edit Groups")
            ' Single fails both when the fund groups form did not open and when it opened twice;
            ' closing it keeps it out of the entries checked next.
            Dim Groups As Form = Application.OpenForms.OfType(Of frmEditFundGroups).Single()
            Groups.Close()
            ' Each entry is a letter, a caption and the screen or dialog type expected; Failures
            ' returns the entries that did not open their type.
            Dim Failed As List(Of String) = Window.Failures({
                "E|Checkbook|ucCheckRegister", "M|Checkbook|ucCheckRegister",
                "E|Cash Drawer|ucCashDrawer", "M|Cash Drawer|ucCashDrawer",
                "M|Cash Drawer History|ucCashDrawerPrint",
                "E|Make Deposit|ucDeposit", "M|Make Deposit|ucDeposit",
                "M|Uncleared Checks|ucUnclearedChecks", "M|Damaged Check|frmInmateCheck",
                "M|Interest Distribution|ucBankInterestDistributionList", "M|Check Export|frmCheckExport",
                "M|Settlement|ucSettlementCheck", "M|Receive Settlement|ucSettlementReceipt", "M|Settlement History|ucSettlementHistory",
                "M|Petty Cash|frmPettyCash", "M|Petty Cash Count|frmPettyCashCount", "M|Petty Cash Reports|frmPettyCashReporting",
                "M|Account Inquiry|frmDebitAccountInquiry", "M|WR Load|ucWRDebitCardLoad", "M|DCReports|ucDebitCardReports",
                "M|Edit Funds|frmFundEdit", "M|Sweep|ucFundSweep", "M|Fund Reports|ucFundPrinting",
                "M|Audit|ucAuditPrinting", "M|ISBA Reporting|ucISBAPrinting", "M|PRITANIX Reports|ucPRITANIXReporting"})
            ' The message joins every failed entry, so one run reports them all.
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Check Export of one day with its default times (12:00 AM to 11:59 PM), in the SAND
    ''' positive-pay format: a check posted in the last minute of the day is in the file.
    ''' </summary>
    <Fact>
    Public Sub CheckExportOfADayTakesACheckPostedInItsLastMinute()
        ' A random six-character suffix makes each run open a new resident, with an opening amount
        ' of 5000.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("CXP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 5000)
        Dim Day As Date = Today.AddDays(-1)
        ' Random.Next excludes its upper bound, so the check number falls in 800000 to 899999.
        Dim Number As Long = New Random().Next(800000, 900000)
        ' 86370 seconds is 23:59:30 of Day, inside the export's last minute before 11:59 PM.
        Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "JOHN SMITH", Number, 1500, "", False, True, Day.AddSeconds(86370), Day.AddSeconds(86370), "", 0, 0, OpenSite.Bank.BankAccountID, False)
        Dim Format As TFFileIOBase.PositivePayFormats = Globals.GlobalSettings.UserOptions.PositivePayFormat
        Globals.GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.SAND
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Dim Exported As Boolean = False
        Try
            ' The Exported flag works the export dialog only once; BeginInvoke queues the Export
            ' click so it runs after this handler returns and the dialog is showing.
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmCheckExport AndAlso Not Exported Then
                                      Exported = True
                                      MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtStart").Value = Day
                                      MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtEnd").Value = Day
                                      f.BeginInvoke(New Action(AddressOf MainWindowTests.Find(Of Button)(f, "cmdExport").PerformClick))
                                      Return True
                                  End If
                                  ' Every other dialog is recorded, so the empty-list assertion
                                  ' fails on any message shown.
                                  Return ReportScreenTests.Record(Messages)(f)
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Check Export"))
            Assert.True(Exported)
            Assert.Empty(Messages)
            ' The file is named for the run's date, not for Day; for example, a run on a given
            ' date writes arp_ followed by that date as MMddyyyy.
            Dim Exports As String = Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "arp_" & Date.Now.ToString("MMddyyyy") & ".txt")
            ' The first comma-separated field of each line must contain the check number.
            Assert.Contains(CStr(Number), File.ReadAllLines(Exports).Select(Function(l) l.Split(","c)(0)))
        Finally
            ' The saved format is restored even when an assertion above throws.
            Globals.GlobalSettings.UserOptions.PositivePayFormat = Format
            Window.Close()
        End Try
    End Sub

End Class
