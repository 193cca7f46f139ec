' Drives the work release screens end to end through a ScreenEntries window. Each test creates its
' own randomly suffixed entities, switches on the options it needs, opens a screen by its menu key
' and answers dialogs through the OnDialog callback. Private handlers are reached by reflection
' with the same kind of arguments the screens pass. Buttons inside dialogs are clicked through
' BeginInvoke, so the click runs after the callback has returned. Outcomes are read back from the
' database or from account balances, and the Finally blocks switch the options off and close the
' window.
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' Work release deductions, with the options' deductions and simple pay checks on: a rule made on
''' Work Release › Edit Deductions and moved to the active rules is taken from the resident's next
''' pay check made on Work Release › Pay Checks.
''' </summary>
<Collection("Program")>
Public Class WorkReleaseDeductionTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ARuleMadeOnEditDeductionsIsTakenFromAPayCheck()
        ' A new site fund with a random suffix, so repeated runs are unlikely to leave two funds
        ' that match the Single lookup on the rule form.
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("DED" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        ' Reloads the site funds after the new fund exists, so the global list read later holds
        ' it.
        Globals.GlobalSettings.LoadSiteFunds()
        Dim Employer As FinancialEntity = OpenSite.OpenEntity("EMP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Employer, 0)
        ' Stores a CustomerDetail row for the employer, keyed by its EntityID, before any screen
        ' is opened.
        Dim Detail As CustomerDetail = New CustomerDetailList().NewCustomerDetail
        Detail.EntityID = Employer.EntityID
        Detail.DBNew(Nothing)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("WRR" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim RuleName As String = "Board " & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Both options are set on the shared settings before the window opens, and the Finally
        ' block switches them off again.
        Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled = True
        Globals.GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled = True
        Dim Window As New ScreenEntries
        Try
            ' New Rule: $2.00 of the net pay to the fund; the rule, listed as inactive, is moved to the active
            ' rules and the list saved.
            Dim Messages As New List(Of String)
            ' Stage orders the dialog callbacks: 0 is the list opened, 1 is New Rule clicked, 2 is
            ' the rule form filled and saved, 3 is the rule selected, and 4 is the rule switched
            ' and the list saved.
            Dim Stage As Integer = 0
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmDeductionRuleEdit Then
                                      ' The rule form is filled only on its opening after New
                                      ' Rule. Later openings are answered without touching its
                                      ' fields.
                                      If Stage <> 1 Then Return True
                                      Stage = 2
                                      MainWindowTests.Find(Of Control)(f, "txtName").Text = RuleName
                                      Dim Funds As UltraComboEditor = MainWindowTests.Find(Of UltraComboEditor)(f, "cmbFundList")
                                      ' Single throws unless exactly one fund item carries the new
                                      ' fund's EntityID.
                                      Funds.SelectedItem = Funds.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CInt(i.DataValue) = Fund.EntityID)
                                      ' The combo index is set from the enum value, so the combo's
                                      ' items must be in the same order as IncomeTypeEnum.
                                      MainWindowTests.Find(Of UltraComboEditor)(f, "cmbCalculateType").SelectedIndex = IDeductionRule.IncomeTypeEnum.Net
                                      ' 200 is the fixed amount in cents: the $2.00 later taken
                                      ' from the $100.00 check.
                                      MainWindowTests.Find(Of ucIntegerEdit)(f, "nmFixedAmount").Value = 200
                                      Dim Save As Button = MainWindowTests.Find(Of Button)(f, "cmdSave")
                                      ' Queued with BeginInvoke, so Save is clicked after this
                                      ' callback returns rather than inside it.
                                      f.BeginInvoke(New Action(AddressOf Save.PerformClick))
                                      Return True
                                  ElseIf TypeOf f Is frmDeductionRuleList Then
                                      Select Case Stage
                                          ' First showing of the rule list: ask for a new rule.
                                          Case 0
                                              Stage = 1
                                              Dim NewRule As Button = MainWindowTests.Find(Of Button)(f, "cmdNewRule")
                                              f.BeginInvoke(New Action(AddressOf NewRule.PerformClick))
                                          ' The list is shown again after the rule was saved, and
                                          ' the new rule is expected among the inactive rules.
                                          Case 2
                                              Stage = 3
                                              Dim Inactive As UltraGrid = MainWindowTests.Find(Of UltraGrid)(f, "gridInactiveRules")
                                              Inactive.Rows.Cast(Of UltraGridRow).Single(Function(r) CStr(r.Cells("Name").Value) = RuleName).Selected = True
                                              f.BeginInvoke(New Action(Sub()
                                                                           MainWindowTests.Find(Of Button)(f, "cmdSwitchList").PerformClick()
                                                                           MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick()
                                                                           ' Stage reaches 4 only after both queued clicks have
                                                                           ' run, which the assertion after the menu click
                                                                           ' checks.
                                                                           Stage = 4
                                                                       End Sub))
                                          Case 4
                                              ' A further showing of the list after the save is
                                              ' the only branch that returns False.
                                              Return False
                                      End Select
                                      Return True
                                  End If
                                  ' Any other form, such as a message box, is recorded so the test
                                  ' can assert that none appeared.
                                  Return ReportScreenTests.Record(Messages)(f)
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "EditWRDeductions"))
            Assert.Empty(Messages)
            ' Stage 4 shows the whole sequence ran: the rule form was filled, the rule was moved
            ' and the list was saved.
            Assert.Equal(4, Stage)

            ' A $100.00 pay check (gross and net) of the resident from the employer: $2.00 of it goes to the fund.
            Window.OnDialog = ReportScreenTests.Record(Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "WRPayments"))
            Dim Screen As ucWorkReleasePayment = DirectCast(Window.TopScreen(), ucWorkReleasePayment)
            ' Calls the screen's private selection handlers directly, first with the resident and
            ' then with the employer, each with True as the second argument.
            GetType(ucWorkReleasePayment).GetMethod("UcAccountFind1_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            GetType(ucWorkReleasePayment).GetMethod("cmbEmployer_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Employer, True})
            Dim Check As ucAdd = MainWindowTests.Find(Of ucAdd)(Screen, "UcAdd1")
            ' 10000 cents is the $100.00 check, set both as the amount and as the gross.
            Check.Amount = 10000
            MainWindowTests.Find(Of ucIntegerEdit)(Check, "nmGrossAmount").Value = 10000
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick())
            Assert.Empty(Messages)
            ' Expected balance: the 10000 cent check less the 200 cent fixed deduction leaves
            ' 9800.
            Assert.Equal(9800, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled = False
            Globals.GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled = False
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With deductions on, Work Release › Pay Checks counts the weeks of the resident's checked
    ''' sign-outs: a Tuesday before New Year and the Friday after it are one week.
    ''' </summary>
    <Fact>
    Public Sub APayCheckCountsSignoutsAroundNewYearAsOneWeek()
        Dim Employer As FinancialEntity = OpenSite.OpenEntity("EMP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Employer, 0)
        Dim Detail As CustomerDetail = New CustomerDetailList().NewCustomerDetail
        Detail.EntityID = Employer.EntityID
        Detail.DBNew(Nothing)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("WRW" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' Two sign-out days that the summary places in one week across the year boundary, each out
        ' at hour 8 and back at hour 16.
        For Each Day As Date In {#12/30/2025#, #1/2/2026#}
            Dim Signout As WorkSignouts = New WorkSignoutsList().NewWorkSignouts
            Signout.EntityID = Resident.EntityID
            Signout.EmployerEntityID = Employer.EntityID
            Signout.DateOut = Day.AddHours(8)
            Signout.DateIn = Day.AddHours(16)
            Signout.UserID = Globals.GlobalSettings.CurrentUser.UserID
            Signout.DBNew()
        Next
        ' Only deductions are switched on here; simple pay checks stay as they are.
        Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled = True
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Try
            Window.OnDialog = ReportScreenTests.Record(Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "WRPayments"))
            Dim Screen As ucWorkReleasePayment = DirectCast(Window.TopScreen(), ucWorkReleasePayment)
            ' The selection handler runs inside Watch here, so any dialog it raises is recorded
            ' and caught by the empty check.
            Window.Watch(Sub() GetType(ucWorkReleasePayment).GetMethod("UcAccountFind1_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True}))
            Assert.Empty(Messages)
            ' Each of the two sign-outs is expected as a row of gridResidents.
            Assert.Equal(2, MainWindowTests.Find(Of UltraGrid)(Screen, "gridResidents").Rows.Count)
            ' The two sign-outs count as a single week, so the control read here must hold 1, not
            ' 2.
            Assert.Equal(1, CInt(MainWindowTests.Find(Of ucIntegerEdit)(Screen, "nmHoursWorked").Value))
        Finally
            Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled = False
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An employer opened from Work Release › Employers and saved keeps the deduction interval
    ''' stored on its detail.
    ''' </summary>
    <Fact>
    Public Sub AnEmployerSavedFromItsEditorKeepsItsIntervalType()
        Dim Employer As FinancialEntity = OpenSite.OpenEntity("EMP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Employer, 0)
        Dim Detail As CustomerDetail = New CustomerDetailList().NewCustomerDetail
        Detail.EntityID = Employer.EntityID
        ' Day is stored on the detail before the editor opens, so the value read back at the end
        ' shows the stored interval survived the save.
        Detail.DeductionRuleIntervalType = IDeductionRule.IntervalTypeEnum.Day
        Detail.DBNew(Nothing)
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Dim Saved As Boolean = False
        Try
            Window.OnDialog = ReportScreenTests.Record(Messages)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Employers"))
            Dim Screen As ucEmployers = DirectCast(Window.TopScreen(), ucEmployers)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridEmployers")
            ' Selects the employer's row so the double-click handler below opens that employer.
            Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CInt(r.Cells("EntityID").Value) = Employer.EntityID).Selected = True
            Window.OnDialog = Function(f As Form)
                                  ' Saved lets the editor save only once; any later form falls
                                  ' through to the recorder.
                                  If TypeOf f Is frmEmployerEdit AndAlso Not Saved Then
                                      Saved = True
                                      f.BeginInvoke(New Action(AddressOf MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick))
                                      Return True
                                  End If
                                  Return ReportScreenTests.Record(Messages)(f)
                              End Function
            ' Invokes the grid's private double-click handler with the grid as sender, as a real
            ' double-click would.
            Window.Watch(Sub() GetType(ucEmployers).GetMethod("gridEmployers_DoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Grid, EventArgs.Empty}))
            Assert.True(Saved)
            Assert.Empty(Messages)
            Dim Details As New CustomerDetailList
            Details.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, Employer.EntityID)
            ' Reads the detail back from the database by the employer's EntityID and checks the
            ' interval type.
            Assert.Equal(IDeductionRule.IntervalTypeEnum.Day, Details.Item(0).DeductionRuleIntervalType)
        Finally
            Window.Close()
        End Try
    End Sub

End Class
