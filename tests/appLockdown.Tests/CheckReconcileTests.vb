' These tests drive the check register's reconcile and import paths through its private controls
' and handlers, reached by reflection, and then read the results back from the Transactions table.
' Field fetches a named property of any visibility. Cleared reads a check's cleared flag and
' statement ID in one array, so a single Assert.Equal can compare both. Each click runs inside
' Window.Watch, and every test closes the window in Finally even when an assertion fails.
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A bank statement reconciled on the check register: the checks ticked on the
''' statement are saved cleared on it, the others stay outstanding.
''' </summary>
<Collection("Program")>
Public Class CheckReconcileTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' GetProperty, not GetField, so the name must be a property; an unknown name gives Nothing and
    ''' GetValue then throws, and a wrong T fails the DirectCast.
    ''' </summary>
    Private Shared Function Field(Of T)(ByVal Owner As Object, ByVal Name As String) As T
        Return DirectCast(Owner.GetType().GetProperty(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Owner), T)
    End Function

    ''' <summary>Whether the check is saved cleared, and the statement it is cleared on.</summary>
    Private Shared Function Cleared(ByVal CheckNumber As Long) As Object()
        ' Two scalar queries on the same check number; a check left on no statement reads back as
        ' ReconcileID 0, which the assertion on 7002 expects.
        Return {CBool(Globals.GlobalSettings.Database.SQLScalar("SELECT IsCleared FROM Transactions WHERE CheckNumber = @Number", {New System.Data.SqlClient.SqlParameter("@Number", CheckNumber)})),
                CLng(Globals.GlobalSettings.Database.SQLScalar("SELECT ReconcileID FROM Transactions WHERE CheckNumber = @Number", {New System.Data.SqlClient.SqlParameter("@Number", CheckNumber)}))}
    End Function

    <Fact>
    Public Sub ReconcilingAStatementMarksTheTickedChecksCleared()
        ' Amounts are in cents: the opening 10000 covers the checks of 2000 (20.00) and 3000
        ' (30.00) below.
        Dim Payee As FinancialEntity = OpenSite.OpenEntity("RECON1", FinancialEntity.EntityGroupEnum.Resident, 10000)
        Payee.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "FIRST PAYEE", 7001, 2000, "", False, False, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        Payee.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "SECOND PAYEE", 7002, 3000, "", False, False, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)

        Dim Window As New ScreenEntries
        Try
            ' The check register as the Checkbook entry shows it; its Balance button opens the statement.
            Dim Register As ucCheckRegister = DirectCast(Window.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckRegister, True), ucCheckRegister)
            Window.Watch(Sub() Field(Of Button)(Register, "cmdReconcile").PerformClick())

            ' The statement's figures; Start saves it and puts the register in reconcile mode.
            Dim Statement As ucCheckReconcile = Field(Of ucCheckReconcile)(Register, "_ReconcileScreen")
            ' End balance -20.00 is the start 0.00 less only the 20.00 check 7001, the one ticked
            ' below; 7002's 30.00 stays outstanding.
            Field(Of Control)(Statement, "txtStartBalance").Text = "0.00"
            Field(Of Control)(Statement, "txtEndBalance").Text = "-20.00"
            Window.Watch(Sub() Field(Of Button)(Statement, "cmdStart").PerformClick())
            ' After Start the register, not the statement, must be the top screen again, in
            ' reconcile mode.
            Assert.Same(Register, Window.TopScreen())

            ' The first check is ticked on the statement (a click on its row), then saved.
            Dim Grid As UltraGrid = Field(Of UltraGrid)(Register, "gridChecks2")
            ' Single demands exactly one row with check number 7001 in the grid.
            Dim Row As UltraGridRow = Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("CheckNumber").Value) = 7001)
            ' Clearing the selection first leaves only 7001 selected when the private CheckClick
            ' handler runs.
            Grid.Selected.Rows.Clear()
            Row.Selected = True
            Window.Watch(Sub() Register.GetType().GetMethod("CheckClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Register, Nothing))
            Window.Watch(Sub() Field(Of Button)(Register, "cmdSave").PerformClick())

            Dim Reconciles As New ReconcileList
            ' The statement is found by today's date on the site's bank; its first match supplies
            ' the ID the ticked check must carry.
            Reconciles.DBFind(ReconcileList.DBFindEnum.ByStatementDate, Today, OpenSite.Bank.BankAccountID)
            Assert.Equal(New Object() {True, CLng(Reconciles.Item(0).ReconcileID)}, Cleared(7001))
            Assert.Equal(New Object() {False, 0L}, Cleared(7002))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>The statement's interest is entered on the interest fund; reopened with another amount, it is replaced.</summary>
    <Fact>
    Public Sub AStatementsInterestIsEnteredOnTheInterestFundOnce()
        ' The site's first fund becomes the bank's interest fund; saving and reloading the bank
        ' accounts lets the register see it.
        OpenSite.Bank.InterestFundID = CInt(Globals.GlobalSettings.SiteFunds.Item(0).EntityID)
        OpenSite.Bank.DBUpdate()
        Globals.GlobalSettings.LoadBankAccounts()
        Dim Window As New ScreenEntries
        Try
            ' Two passes on the same day's statement, first with 5.00 interest and then with 7.00.
            For Each Interest As String In {"5.00", "7.00"}
                Dim Register As ucCheckRegister = DirectCast(Window.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckRegister, True), ucCheckRegister)
                Window.Watch(Sub() Field(Of Button)(Register, "cmdReconcile").PerformClick())
                Dim Statement As ucCheckReconcile = Field(Of ucCheckReconcile)(Register, "_ReconcileScreen")
                Field(Of Control)(Statement, "txtStartBalance").Text = "0.00"
                Field(Of Control)(Statement, "txtEndBalance").Text = "0.00"
                Field(Of Control)(Statement, "txtAdditions").Text = Interest
                Window.Watch(Sub() Field(Of Button)(Statement, "cmdStart").PerformClick())
                ' Closing the register makes the next pass open a fresh one through ShowScreen.
                Window.MainForm.DisplayStack.CloseScreen()
            Next
            ' 700 cents is only the second pass's 7.00; if the first 5.00 entry were still
            ' unvoided on a statement, the sum would be 1200.
            Assert.Equal(700L, CLng(Globals.GlobalSettings.Database.SQLScalar("SELECT SUM(WriteAmount) FROM Transactions WHERE TransactionType = 6000 AND IsVoided = 0 AND ReconcileID > 0")))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ImportedStatementMarksItsChecksClearedByTheBank()
        Dim Payee As FinancialEntity = OpenSite.OpenEntity("STMT1", FinancialEntity.EntityGroupEnum.Resident, 10000)
        ' Random.Next excludes its upper bound, so the check number falls in 80000 to 89999.
        Dim Number As Integer = New Random().Next(80000, 90000)
        Payee.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "STATEMENT PAYEE", Number, 2000, "", False, False, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False)
        ' The statement names the bank by its account number, which the site's bank is given.
        If OpenSite.Bank.AccountNumber = 0 Then
            ' An account number is set only when the bank has none, since the statement row must
            ' name it.
            OpenSite.Bank.AccountNumber = 4411
            OpenSite.Bank.DBUpdate()
            Globals.GlobalSettings.LoadBankAccounts()
        End If
        Dim Statement As String = IO.Path.Combine(IO.Path.GetTempPath(), "statement" & Guid.NewGuid.ToString("N") & ".csv")
        ' A header and one row: today's date, the check number as serial, the bank's account
        ' number, and a 20.00 debit matching the 2000-cent check.
        IO.File.WriteAllLines(Statement, {"Date,Serial,Description,Account,Credit,Debit", Today.ToString("MM/dd/yyyy") & "," & Number & ",CHECK," & OpenSite.Bank.AccountNumber & ",,20.00"})
        Globals.GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.FirstSource
        Globals.GlobalSettings.UserOptions.UseSecureFileDialog = True
        Dim Window As New ScreenEntries
        Try
            ' The register's Import Statement link, the statement picked in the program's file dialog.
            Dim Register As ucCheckRegister = DirectCast(Window.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckRegister, True), ucCheckRegister)
            ' Only the program's file explorer is answered, with the statement path and OK;
            ' returning False leaves any other dialog unhandled.
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmSecureFileExplorer Then Return False
                                  DirectCast(f, frmSecureFileExplorer).SelectedPath = Statement
                                  f.DialogResult = DialogResult.OK
                                  Return True
                              End Function
            ' OnClick is protected on Control, so it is invoked by reflection to raise the label's
            ' Click as a user's click would.
            Window.Watch(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainWindowTests.Find(Of Control)(Register, "lblImportStatement"), {EventArgs.Empty}))
            ' The import sets IsBankCleared, which is a different column from the IsCleared flag
            ' that reconciling sets.
            Assert.True(CBool(Globals.GlobalSettings.Database.SQLScalar("SELECT IsBankCleared FROM Transactions WHERE CheckNumber = @Number", {New System.Data.SqlClient.SqlParameter("@Number", Number)})))
        Finally
            Globals.GlobalSettings.UserOptions.UseSecureFileDialog = False
            Globals.GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.DefaultFormat
            Window.Close()
        End Try
    End Sub

    ''' <summary>A check of $100.00 spells its amount "One Hundred Dollars", with no "Zero" for the ones.</summary>
    <Fact>
    Public Sub ACheckOfAWholeHundredSpellsItsAmountInWords()
        ' The opening 20000 cents covers the check of 10000, that is $100.00.
        Dim Payee As FinancialEntity = OpenSite.OpenEntity("WORDS1", FinancialEntity.EntityGroupEnum.Resident, 20000)
        Dim Checks As New TransactionList
        ' CheckDisbursement returns the new transaction's ID, which loads that single check for
        ' the report.
        Checks.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Payee.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, "WORDS PAYEE", 7101, 10000, "", False, False, Now, Now, "", 0, 0, OpenSite.Bank.BankAccountID, False))
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Payee.EntityID)
        Dim Report As New rptCheckPrint With {.Residents = Residents, .Transactions = Checks}
        Report.Run()
        ' The report runs without a viewer; the text of all its pages is joined so the amount in
        ' words can be found on any page.
        Dim Text As String = String.Join(vbLf, Report.Document.Pages.Select(Function(p) p.GetText()))
        Assert.Contains("One Hundred Dollars And No Cents", Text)
    End Sub

End Class
