' Drives the running program through its menus to check three screens fed by finds: a debt
' collection transfer, the sweep history grid and a PRITANIX check register report. Each test
' first writes its data through the library, such as entities, a bill, a sweep or a check. It then
' opens a ScreenEntries window, clicks a menu inside Watch and works the top screen's controls by
' name. It checks either the rows on screen or what a later database find returns, and always
' closes the window in Finally.
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Jobs that run through finds: the debt collection transfer, the sweep
''' history, a bond's payments, the PRITANIX reports.
''' </summary>
<Collection("Program")>
Public Class BankingFindsTests

    ''' <summary>
    ''' xUnit passes in the shared fixture of the Program collection; the body is empty, so the
    ''' parameter only binds these tests to that fixture.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' Appends the first six hex digits of a new GUID, formatted without hyphens by "N", so a
    ''' prefix of "AGY" gives a name like "AGY" followed by six characters such as "3f9a0c".
    ''' </summary>
    Private Shared Function NewName(ByVal Prefix As String) As String
        Return Prefix & Guid.NewGuid.ToString("N").Substring(0, 6)
    End Function

    <Fact>
    Public Sub ANewDebtTransferListsTheOldUnpaidBillAndHandsItToTheAgency()
        Dim Agency As FinancialEntity = OpenSite.OpenEntity(NewName("AGY"), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(NewName("DBT"), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' The bill is dated 120 days back so it is already old when the transfer screen lists
        ' debts.
        Dim Old As Date = Date.Today.AddDays(-120)
        Dim BillID As Long = Resident.BillInternal(Nothing, OpenSite.OpenEntity(NewName("FND"), FinancialEntity.EntityGroupEnum.SiteFund, 0), 2500, "Fine", Transaction.BillTypeEnum.Fine, CInt(OpenSite.Bank.BankAccountID), 0, Old, Old)
        ' Set before the menu is clicked, so the saved transfer goes to this agency.
        Globals.GlobalSettings.UserOptions.DebtCollectionFundID = CInt(Agency.EntityID)
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Debt Collection"))
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Window.TopScreen(), "cmdNew").PerformClick())
            Dim Transfer As ucResidentDebtCollection = DirectCast(Window.TopScreen(), ucResidentDebtCollection)
            Dim Debts As ListView = MainWindowTests.Find(Of ListView)(Transfer, "lstDebts")
            ' Each list item's Tag holds a bill ID, so the test bill is matched by its ID.
            Assert.Contains(Debts.Items.Cast(Of ListViewItem), Function(i) CLng(i.Tag) = BillID)
            Window.OnDialog = AddressOf FixMistakesTests.AnswerYes
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Transfer, "cmdSave").PerformClick())
            Dim Transfers As New TransactionList
            Transfers.DBFind(True, TransactionList.DBFindEnum.DebtTransfersForBillID, BillID)
            ' Single fails unless exactly one transfer exists for the bill, and that transfer's
            ' third entity must be the agency.
            Assert.Equal(Agency.EntityID, Assert.Single(Transfers.Cast(Of Transaction)).ThirdEntityID)
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheSweepHistoryListsAFundSweep()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity(NewName("SWF"), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Funds As New FinancialEntityList
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, OpenSite.OpenEntity(NewName("SWP"), FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID)
        Funds.SweepToFund(Fund, CInt(OpenSite.Bank.BankAccountID), "Sweep", New Hashtable, New Hashtable, False, 0, Today, Today)
        ' The newest transaction ID of the type in the query is taken as the sweep just written.
        Dim SweepID As Long = CLng(Globals.GlobalSettings.Database.SQLScalar("SELECT MAX(TransactionID) FROM Transactions WHERE TransactionType = 20000"))
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Sweep History"))
            Assert.True(TypeOf Window.TopScreen() Is ucSweepHistory, Window.WhyNot("ucSweepHistory"))
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Window.TopScreen(), "gridTransactions")
            Assert.Contains(Grid.Rows.Cast(Of UltraGridRow), Function(r) CLng(r.Cells("TransactionID").Value) = SweepID)
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ThePRITANIXCheckRegisterShowsAResidentsCheck()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(NewName("PRX"), FinancialEntity.EntityGroupEnum.Resident, 5000)
        Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "REGISTER PAYEE", 7301, 2000, "", False, False, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        ' The text of any dialog seen is joined into the failure message if the viewer does not
        ' appear.
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "PRITANIX Reports"))
            Dim Screen As Control = Window.TopScreen()
            For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                ' Each box is set to whether it is the check register box, which leaves only that
                ' report ticked.
                Box.Checked = Box.Name = "chkCheckRegister"
            Next
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Dim Viewer As Control = Window.TopScreen()
            Assert.True(TypeOf Viewer Is ucReportViewer, String.Join("; ", Seen))
            Assert.Contains("REGISTER PAYEE", String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Viewer, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText())))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
