Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The resident area's jobs through their screens: property received on the property screen and
''' its reports, the resident screen's Property tab (Active view, Return, Assign), the resident
''' screen's Balance Details and CR-203 reports, restrictions, a job
''' assignment on Assignment Edit, and two residents merged.
''' </summary>
<Collection("Program")>
Public Class ResidentAreaTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Function Unique() As String
        Return Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    End Function

    ''' <summary>A new active property group.</summary>
    Private Shared Function NewGroup() As PropertyGroup
        Dim Group As PropertyGroup = New PropertyGroupList().NewPropertyGroup
        Group.GroupName = "LINENS " & Unique()
        Group.IsActive = True
        Group.DBNew()
        Return Group
    End Function

    ''' <summary>
    ''' Runs the click with the dialogs noted and gives the text of the report it viewed ("" when no
    ''' viewer shows); notices of errors (frmMsgPopup) are noted too.
    ''' </summary>
    Private Shared Function Viewed(ByVal Window As ScreenEntries, ByVal Click As Action, ByVal Seen As List(Of String)) As String
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Window.Watch(Click)
        For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
            Seen.Add("Exception " & Popup.Title)
            Popup.Close()
        Next
        Dim Top As Control = Window.TopScreen()
        If Not TypeOf Top Is ucReportViewer Then Return ""
        Dim Text As String = String.Join(vbLf, MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
        Window.MainForm.DisplayStack.CloseScreen()
        Return Text
    End Function

    Private Shared Sub ClickTask(ByVal Screen As ucInmate, ByVal Key As String)
        ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), Key)
    End Sub

    Private Shared Sub Choose(ByVal Screen As ucInmate, ByVal Resident As FinancialEntity)
        GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
    End Sub

    ''' <summary>
    ''' Residents › Property › New receives a described item into the property room: it is saved
    ''' unassigned at the screen's location and listed; Property Reports' Received Property with no
    ''' resident or group lists what residents received, and for a group names the group.
    ''' </summary>
    <Fact>
    Public Sub PropertyReceivedOnThePropertyScreenIsSavedAndReported()
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        If Locations.Count = 0 Then OpenSite.OpenEntity("Property Room", FinancialEntity.EntityGroupEnum.Inventory, 0)
        Dim Group As PropertyGroup = NewGroup()
        Dim Item As String = "WOOL BLANKET " & Unique()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Property"))
            Dim Screen As ucResidentProperty = Assert.IsType(Of ucResidentProperty)(Window.TopScreen())
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmPropertyEdit)(Sub(f)
                                                                                            MainWindowTests.Find(Of Control)(f, "txtDescription").Text = Item
                                                                                            MainWindowTests.Find(Of ucIntegerEdit)(f, "nmValue").Value = 1500
                                                                                            Dim Groups As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbGroup")
                                                                                            Groups.SelectedItem = Groups.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) i.DisplayText = Group.GroupName)
                                                                                        End Sub, Seen)
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdNew").PerformClick())
            Assert.Empty(Seen)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridProperty")
            Dim Row As UltraGridRow = Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CStr(r.Cells("ItemDescription").Value) = Item)
            Assert.Equal(1500L, CLng(Row.Cells("Amount").Value))
            Assert.Equal(0L, CLng(Row.Cells("EntityID").Value))
            Dim ID As Object = Row.Cells("ResidentPropertyID").Value
            Window.MainForm.DisplayStack.CloseScreen()

            ' Given to a resident from the property room, the item is what he received.
            Dim Resident As FinancialEntity = OpenSite.OpenEntity("PRP" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
            Dim Received As New ResidentPropertyList
            Received.DBFind(True, ResidentPropertyList.DBFindEnum.ByPropertyID, ID)
            Received(0).Assign(CInt(Resident.EntityID), Now, "", Guid.NewGuid)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "PropertyReports"))
            Dim Reports As Control = Window.TopScreen()
            MainWindowTests.Find(Of CheckBox)(Reports, "chkAllProperty").Checked = True
            MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(Reports, "dtStartDate").Value = Today
            MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(Reports, "dtEndDate").Value = Today.AddDays(1)
            Dim Text As String = Viewed(Window, Sub() MainWindowTests.Find(Of Button)(Reports, "cmdView").PerformClick(), Seen)
            Assert.True(Text.Contains(Item) AndAlso Text.Contains(Resident.LastName), Text & " " & String.Join("; ", Seen))
            ' For the item's group, the report's subtitle names the group.
            Dim ReportGroups As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Reports, "cmbGroups")
            ReportGroups.SelectedItem = ReportGroups.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) i.DisplayText = Group.GroupName)
            Text = Viewed(Window, Sub() MainWindowTests.Find(Of Button)(Reports, "cmdView").PerformClick(), Seen)
            Assert.True(Text.Contains(Item) AndAlso Text.Split(CChar(vbLf)).Any(Function(l) l.Contains("Transactions From") AndAlso l.Contains(Group.GroupName)), Text & " " & String.Join("; ", Seen))
            Assert.Empty(Seen)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The resident screen's View Active Property lists where each item the resident holds is kept;
    ''' a resident with none gets its headers only, without an error.
    ''' </summary>
    <Fact>
    Public Sub ViewActivePropertyListsTheResidentsItemsAndTheirLocations()
        Dim Group As PropertyGroup = NewGroup()
        Dim Holder As FinancialEntity = OpenSite.OpenEntity("APL" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Holder.CreateProperty("WATCH " & Holder.LastName, 2500, CInt(Group.PropertyGroupID), Now, "", "BIN", "7", "2", "")
        Dim Empty As FinancialEntity = OpenSite.OpenEntity("APN" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Choose(Screen, Holder)
            Dim Text As String = Viewed(Window, Sub() ClickTask(Screen, "ViewActiveProperty"), Seen)
            Dim Line As String = Text.Split(CChar(vbLf)).FirstOrDefault(Function(l) l.Contains("WATCH " & Holder.LastName))
            Assert.True(Line IsNot Nothing, Text & " " & String.Join("; ", Seen))
            Assert.Contains("BIN 7 2", Line)
            Assert.Contains(Holder.LastName, Line.Replace("WATCH " & Holder.LastName, ""))
            Choose(Screen, Empty)
            Text = Viewed(Window, Sub() ClickTask(Screen, "ViewActiveProperty"), Seen)
            Assert.Contains("Booking Date", Text)
            Assert.DoesNotContain("Label1", Text)
            Assert.Empty(Seen)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The resident screen's Property tab opens on its Active view: it lists the property the
    ''' resident holds and not another resident's, and Return on it gives his item back.
    ''' </summary>
    <Fact>
    Public Sub ThePropertyTabsActiveViewListsTheResidentsOwnPropertyAndReturnsIt()
        Dim Group As PropertyGroup = NewGroup()
        Dim Holder As FinancialEntity = OpenSite.OpenEntity("PAH" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Other As FinancialEntity = OpenSite.OpenEntity("PAO" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Holder.CreateProperty("SHEET " & Holder.LastName, 500, CInt(Group.PropertyGroupID), Now, "", "", "", "", "")
        Other.CreateProperty("RADIO " & Other.LastName, 2500, CInt(Group.PropertyGroupID), Now, "", "", "", "", "")
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Choose(Screen, Holder)
            Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = MainWindowTests.Find(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Property")
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridProperty")
            Dim Row As UltraGridRow = Assert.Single(Grid.Rows.Cast(Of UltraGridRow))
            Assert.Equal("SHEET " & Holder.LastName, CStr(Row.Cells("ItemDescription").Value))
            ' Return is confirmed (with more than one inventory location, the first is chosen).
            Row.Selected = True
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmPickInventory Then Return ResidentBillingScreenTests.AnswerYes(f, Seen)
                                  MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbInventoryLocations").SelectedIndex = 0
                                  MainWindowTests.Find(Of Button)(f, "cmdOK").PerformClick()
                                  Return True
                              End Function
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "btnReturnProperty").PerformClick())
            Assert.Equal({"Are you sure you want to Return this property to inventory?"}, Seen)
            Assert.Empty(Grid.Rows.Cast(Of UltraGridRow))
            For Each Resident As FinancialEntity In {Holder, Other}
                Dim Held As New ResidentPropertyList
                Held.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Resident.EntityID)
                Assert.Equal(If(Resident Is Holder, 0, 1), Held.Count)
            Next
        Finally
            ' The return's receipt, printed where the options say, has no printer here.
            For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                Popup.Close()
            Next
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The Property tab's Assign issues a group's stock, what no resident holds: with the group's
    ''' only item held by another resident, it says there is not enough and moves nothing.
    ''' </summary>
    <Fact>
    Public Sub AssigningAGroupWhoseItemsAreAllHeldSaysThereIsNotEnough()
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        If Locations.Count = 0 Then OpenSite.OpenEntity("Property Room", FinancialEntity.EntityGroupEnum.Inventory, 0)
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        Dim Location As FinancialEntity = Locations.Cast(Of FinancialEntity).First(Function(l) l.IsActive)
        Dim Group As PropertyGroup = NewGroup()
        Dim Holder As FinancialEntity = OpenSite.OpenEntity("PSH" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Taker As FinancialEntity = OpenSite.OpenEntity("PST" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Holder.CreateProperty("RADIO " & Holder.LastName, 2500, CInt(Group.PropertyGroupID), Now, "", "", "", "", "", InventoryLocationEntityID:=CInt(Location.EntityID))
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Choose(Screen, Taker)
            Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = MainWindowTests.Find(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Property")
            ' One of the group at the item's location; the dialog closes itself after its Save.
            Dim Saved As Boolean = False
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmPropertyAssignment Then Return ReportScreenTests.Record(Seen)(f)
                                  Dim Groups As UltraGrid = MainWindowTests.Find(Of UltraGrid)(f, "gridPropertyGroups")
                                  If Saved OrElse Groups.Rows.Count = 0 Then Return True
                                  Saved = True
                                  Dim Places As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbInventoryLocation")
                                  Places.SelectedItem = Places.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CType(i.DataValue, FinancialEntity).EntityID = Location.EntityID)
                                  Groups.Rows.Cast(Of UltraGridRow).Single(Function(r) CInt(r.Cells("PropertyGroupID").Value) = Group.PropertyGroupID).Cells("Qty").Value = 1
                                  Dim Save As Button = MainWindowTests.Find(Of Button)(f, "cmdSave")
                                  f.BeginInvoke(New Action(AddressOf Save.PerformClick))
                                  Return True
                              End Function
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "btnAssignProperty").PerformClick())
            Assert.True(Saved)
            Assert.Single(Seen.Where(Function(m) m.Contains("There is not enough inventory to issue: " & Group.GroupName)))
            Dim Held As New ResidentPropertyList
            Held.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Holder.EntityID)
            Assert.Equal(1, Held.Count)
            Held.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Taker.EntityID)
            Assert.Equal(0, Held.Count)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>The resident screen's Balance Details lists the resident's transactions (all bank accounts).</summary>
    <Fact>
    Public Sub BalanceDetailsListsTheResidentsTransactions()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("BDT" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 4321)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Choose(Screen, Resident)
            Dim Text As String = Viewed(Window, Sub() ClickTask(Screen, "Balance Detail"), Seen)
            Assert.True(Text.Contains("43.21"), Text & " " & String.Join("; ", Seen))
            Assert.Empty(Seen)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The resident screen's View CR203 on the bond chosen on its Bonds tab fills the form: the
    ''' county of the bond agency, the defendant and his address, the case number.
    ''' </summary>
    <Fact>
    Public Sub ViewCR203FillsTheFormOfTheChosenBond()
        Dim Tag As String = Unique()
        Dim Agency As New FinancialEntity
        Agency.Name = "Dane" & Tag & " County Clerk"
        Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Agency.IsBondFund = True
        Agency.IsActive = True
        Agency.OpenEntity(Globals.GlobalSettings.Database, 0, Nothing, "", False, Now, Now, "", 0, 0, False)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("CRD" & Tag, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Address As Contact = New ContactList().NewContact
        Address.EntityID = Resident.EntityID
        Address.Type = Contact.ContactType.Primary
        Address.HomeStreet = "12 Lake St"
        Address.DBNew()
        Resident.CreateBond(Nothing, Agency, 50000, Transaction.BondTypes.Cash, "", "CASE-" & Tag, "", "", "", "",
                            False, False, False, "", #1/1/1900#, "", 0, Now, Now, "", 0, 0, False, #1/1/1900#)
        ' The Bonds tab shows with the bond options; its total reads money in the English (US)
        ' culture the program starts with.
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.BondOptionsEnabled
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Globals.GlobalSettings.UserOptions.BondOptionsEnabled = True
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Choose(Screen, Resident)
            Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = MainWindowTests.Find(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(Screen, "UltraTabControl1")
            Tabs.SelectedTab = Tabs.Tabs("Bonds")
            Assert.Single(MainWindowTests.Find(Of UltraGrid)(Screen, "gridBonds").Rows.Cast(Of UltraGridRow)).Selected = True
            Dim Text As String = Viewed(Window, Sub() ClickTask(Screen, "View CR203"), Seen)
            Assert.True(Text.Contains("CASE-" & Tag), Text & " " & String.Join("; ", Seen))
            Assert.Contains("Dane" & Tag, Text)
            Assert.Contains("CRD" & Tag, Text)
            Assert.Contains("12 Lake St", Text)
            Assert.Empty(Seen)
        Finally
            Window.Close()
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            Globals.GlobalSettings.UserOptions.BondOptionsEnabled = Saved
        End Try
    End Sub

    ''' <summary>Lets the window's timers run for the time given.</summary>
    Friend Shared Sub Pause(ByVal Milliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Lets the window's timers run for the time given, its dialogs watched.</summary>
    Private Shared Sub Pump(ByVal Window As ScreenEntries, ByVal Milliseconds As Integer)
        Window.Watch(Sub() Pause(Milliseconds))
    End Sub

    ''' <summary>
    ''' Residents › Restrictions on a new site (no restriction yet): two new restrictions, each named
    ''' and saved once the screen's refresh has ended, are saved.
    ''' </summary>
    <Fact>
    Public Sub TwoRestrictionsAreSavedOnTheRestrictionsScreen()
        ResidentScreenTests.OnANewSite("RESTRICTIONS", AddressOf SaveTwoRestrictions)
    End Sub

    Private Shared Sub SaveTwoRestrictions()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Restrictions"))
            Dim Screen As Control = Window.TopScreen()
            Assert.Equal("ucRestriction", Screen.GetType.Name)
            Pump(Window, 1500)
            Assert.Empty(Seen)
            Dim Names As String() = {"NIGHT " & Unique(), "WEEKEND " & Unique()}
            For Each Name As String In Names
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdCreateNewRestriction").PerformClick())
                Pump(Window, 500)
                MainWindowTests.Find(Of Control)(Screen, "txtName").Text = Name
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick())
                Pump(Window, 500)
            Next
            Assert.Empty(Seen)
            Dim Saved As New RestrictionList
            Saved.DBFind(RestrictionList.DBFindEnum.All, 0)
            For Each Name As String In Names
                Assert.Contains(Name, Saved.Cast(Of Restriction).Select(Function(r) r.Name))
            Next
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resident Payroll › Assignment Edit: the resident found through the screen's find box (his ID
    ''' typed), New assigns him a job (for all facilities, as the job screen makes it) and a pay
    ''' grade from the day, and the screen lists the assignment.
    ''' </summary>
    <Fact>
    Public Sub AnAssignmentIsSavedOnTheAssignmentEditScreen()
        Dim Worker As FinancialEntity = OpenSite.OpenEntity("6" & New Random().Next(1000000, 9999999), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "KITCHEN " & Unique()
        Job.IsActive = True
        Job.DBNew()
        Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
        Grade.JobID = Job.ResidentWorkerJobID
        Grade.Name = "COOK"
        Grade.GradeLevel = 1
        Grade.PayRateDaily = 400
        Grade.IsActive = True
        Grade.DBNew()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "JobEdit"))
            Dim Screen As ucResidentJobEdit = Assert.IsType(Of ucResidentJobEdit)(Window.TopScreen())
            Dim Find As ucAccountFind = MainWindowTests.Find(Of ucAccountFind)(Screen, "UcAccountFind1")
            Window.OnDialog = ReportScreenTests.Record(Seen)
            ' The find box reloads its list 150 ms after the screen opens: a find made before
            ' that loses its selection with the old list.
            Pump(Window, 300)
            Find.Text = Worker.ResidentIDString
            Window.Watch(Sub() Find.FindResident(Worker.ResidentIDString, True, True))
            Pump(Window, 300)
            Assert.Empty(Seen)
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmJobAssignmentEdit)(Sub(f)
                                                                                                  Dim Jobs As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbJob")
                                                                                                  Jobs.SelectedItem = Jobs.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) i.DisplayText = Job.Name)
                                                                                                  f.GetType.GetMethod("LoadPayGrades", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
                                                                                                  MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbPayGrade").SelectedIndex = 0
                                                                                              End Sub, Seen)
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdNewJobAssignment").PerformClick())
            Assert.Empty(Seen)
            ' The screen opens on the facility's active assignments (its
            ' ActiveMyFacility find), other tests' among them: the worker's is his new one.
            Dim Row As UltraGridRow = Assert.Single(MainWindowTests.Find(Of UltraGrid)(Screen, "gridJobs").Rows.Cast(Of UltraGridRow).Where(Function(r) CLng(r.Cells("EntityID").Value) = Worker.EntityID))
            Assert.Equal(Job.Name, CStr(Row.Cells("JobName").Value))
            Assert.Equal(Today, CDate(Row.Cells("DateAssigned").Value).Date)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Residents › Merge Accounts on a new site: two residents made on the resident screen (each a new
    ''' ID typed in its find box, with intake money) are chosen in the dialog's find boxes and merged:
    ''' the target holds both balances (the receipt's print fails here: no printer).
    ''' </summary>
    <Fact>
    Public Sub TwoResidentsMadeOnTheResidentScreenAreMerged()
        ResidentScreenTests.OnANewSite("MERGE", AddressOf MergeTwoResidents)
    End Sub

    Private Shared Sub MergeTwoResidents()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Dim Made As New List(Of FinancialEntity)
            For Each Cents As Long In {1000, 500}
                Dim ID As String = "7" & New Random().Next(1000000, 9999999).ToString
                Dim Find As ucAccountFind = MainWindowTests.Find(Of ucAccountFind)(Screen, "UcAccountFind1")
                Find.Text = ID
                Window.Watch(Sub() Find.FindResident(ID, True, True))
                MainWindowTests.Find(Of Control)(Screen, "txtFirstName").Text = "Jane"
                MainWindowTests.Find(Of Control)(Screen, "txtLastName").Text = "Doe" & ID
                MainWindowTests.Find(Of ucIntegerEdit)(Screen, "nmIntakeAmount").Value = Cents
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick())
                Made.Add(Screen.Inmate)
            Next
            Window.MainForm.DisplayStack.CloseScreen()
            Dim Chosen As Boolean = False
            Dim Waited As Integer = 0
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmResidentMerge Then Return ReportScreenTests.Record(Seen)(f)
                                  ' Merged, the dialog closes itself; one still open after 6 s is closed.
                                  Waited += 1
                                  If Chosen Then Return Waited < 40
                                  Chosen = True
                                  f.BeginInvoke(New Action(Sub()
                                                               For i As Integer = 0 To 1
                                                                   Dim Find As ucAccountFind = MainWindowTests.Find(Of ucAccountFind)(f, If(i = 0, "ucStartAccount", "ucTargetAccount"))
                                                                   ' Entered first (entering clears the box), then the ID typed.
                                                                   Find.Focus()
                                                                   Pause(300)
                                                                   Find.Text = Made(i).ResidentIDString
                                                                   Find.FindResident(Made(i).ResidentIDString, True, True)
                                                                   ' The find box hands the account on through a 10 ms timer.
                                                                   Pause(300)
                                                               Next
                                                               MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick()
                                                           End Sub))
                                  Return True
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Merge Accounts"))
            Assert.True(Chosen)
            Assert.Empty(Seen.Where(Function(m) m.StartsWith("MessageBoxForm")))
            Assert.Equal(0, Made(0).GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
            Assert.Equal(1500, Made(1).GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                Popup.Close()
            Next
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Merge Accounts where transactions on closed residents are disabled: an active resident is
    ''' chosen as the starting account, then an inactive one in the same field, which is refused
    ''' and clears the field; saving with a target asks for a starting account and merges nothing.
    ''' </summary>
    <Fact>
    Public Sub ARefusedInactiveStartingAccountLeavesNoneToMerge()
        Dim Active As FinancialEntity = OpenSite.OpenEntity("MRA" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 1000)
        Dim Target As FinancialEntity = OpenSite.OpenEntity("MRT" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 500)
        Dim Closed As FinancialEntity = OpenSite.OpenEntity("MRC" & Unique(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Closed.IsActive = False
        Closed.DBUpdate()
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents
        Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents = True
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Dim Chosen As Boolean = False
            Dim Waited As Integer = 0
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmResidentMerge Then Return ReportScreenTests.Record(Seen)(f)
                                  ' The dialog closes itself once saved; one still open after 6 s is closed.
                                  Waited += 1
                                  If Chosen Then Return Waited < 40
                                  Chosen = True
                                  f.BeginInvoke(New Action(Sub()
                                                               Dim Pick = Sub(Handler As String, Entity As FinancialEntity) GetType(frmResidentMerge).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Entity, True})
                                                               Pick("ucStartAccount_AccountSelected", Active)
                                                               Pick("ucStartAccount_AccountSelected", Closed)
                                                               Pick("ucTargetAccount_AccountSelected", Target)
                                                               MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick()
                                                               If Not f.IsDisposed Then f.Close()
                                                           End Sub))
                                  Return True
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Merge Accounts"))
            Assert.True(Chosen)
            Assert.Contains("MessageBoxForm [Please select a starting account first.]", Seen)
            Assert.Equal(1000, Active.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
            Assert.Equal(500, Target.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents = Saved
            For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                Popup.Close()
            Next
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Residents › Property viewing one group's assigned items: New, cancelled twice, leaves the
    ''' view on that group's assigned items.
    ''' </summary>
    <Fact>
    Public Sub ThePropertyScreenKeepsItsViewAcrossNew()
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        If Locations.Count = 0 Then OpenSite.OpenEntity("Property Room", FinancialEntity.EntityGroupEnum.Inventory, 0)
        Dim Group As PropertyGroup = NewGroup()
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Property"))
            Dim Screen As ucResidentProperty = Assert.IsType(Of ucResidentProperty)(Window.TopScreen())
            Dim View As Control = MainWindowTests.Find(Of Control)(Screen, "lblView")
            View.ContextMenu.MenuItems(0).PerformClick()
            View.ContextMenu.MenuItems.Cast(Of MenuItem).Single(Function(m) m.Text = Group.GroupName).PerformClick()
            ' Each New reloads the list with the view the menu holds; the dialog is closed unsaved.
            For i As Integer = 1 To 2
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdNew").PerformClick())
            Next
            Assert.Equal("View: Assigned " & Group.GroupName, View.Text)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Property Reports on a site whose inventory locations are all closed: View shows the Active
    ''' Property report of a group.
    ''' </summary>
    <Fact>
    Public Sub PropertyReportsViewWithNoActiveLocation()
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        Dim Closed As List(Of FinancialEntity) = Locations.Cast(Of FinancialEntity).Where(Function(l) l.IsActive).ToList
        For Each Location As FinancialEntity In Closed
            Location.IsActive = False
            Location.DBUpdate()
        Next
        Dim Group As PropertyGroup = NewGroup()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "PropertyReports"))
            Dim Reports As Control = Window.TopScreen()
            Dim Groups As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Reports, "cmbGroups")
            Groups.SelectedIndex = Enumerable.Range(0, Groups.Items.Count).First(Function(i) Groups.Items(i).DisplayText = Group.GroupName)
            MainWindowTests.Find(Of CheckBox)(Reports, "chkActiveProperty").Checked = True
            Dim Text As String = Viewed(Window, Sub() MainWindowTests.Find(Of Button)(Reports, "cmdView").PerformClick(), Seen)
            Assert.True(Text.Contains("Active Property"), Text & " " & String.Join("; ", Seen))
            Assert.Empty(Seen)
        Finally
            Window.Close()
            For Each Location As FinancialEntity In Closed
                Location.IsActive = True
                Location.DBUpdate()
            Next
        End Try
    End Sub

End Class
