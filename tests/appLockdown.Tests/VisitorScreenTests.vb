Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Visits = libLockdown.VisitationLogService

''' <summary>
''' The visitor screen against the visitation log stand-in (stubs/VisitationLogService), hosted
''' here and reached through the program's VisitationLogEndpoint option; the all inmate visits
''' report over a resident link of users the site does not list.
''' </summary>
<Collection("Program")>
Public Class VisitorScreenTests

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
    Public Sub VisitorAddedAndVisitLoggedShowInTheVisitList()
        Dim Server As New Global.VisitationLogService.VisitationLogServer(0)
        Dim SavedEndpoint As String = Globals.GlobalSettings.UserOptions.VisitationLogEndpoint
        Globals.GlobalSettings.UserOptions.VisitationLogEndpoint = Server.Url
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "EditVisitors"))
            Dim Screen As ucVisitor = Assert.IsType(Of ucVisitor)(Window.TopScreen())

            ' A license number the service does not know starts a new visitor.
            Dim DL As String = "D" & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
            Window.Watch(Sub() CType(Part(Screen, "UcVisitorFind2"), ucVisitorFind).FindVisitor(DL, True))
            Assert.Equal(DL, Part(Screen, "txtDLNumber").Text)
            Part(Screen, "txtFirstName").Text = "Vera"
            Part(Screen, "txtLastName").Text = "Visitor"
            Part(Screen, "cmbDLState").SelectedIndex = 0
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() Handler(Screen, "cmdSave_Click"))

            ' The visit is logged through the screen's Add Visit task and its form.
            Dim Busy As Boolean = False
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmAddVisit Then Return ReportScreenTests.Record(Seen)(f)
                                  If Busy Then Return True
                                  Busy = True
                                  Part(f, "txtBadgeNumber").Text = "B17"
                                  Part(f, "txtAreaVisiting").Text = "Pod A"
                                  Part(f, "txtVisitPurpose").Text = "Attorney visit"
                                  Handler(f, "cmdSave_Click")
                                  Return True
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "AddVisit"))

            Dim List As ucVisitList = CType(Part(Screen, "UcVisitList1"), ucVisitList)
            Assert.True(List.Visitor IsNot Nothing AndAlso List.Visitor.VisitorID > 0 AndAlso List.Visitor.DLNumber = DL, String.Join(vbLf, Seen))
            Dim Shown As Visits.RemoteVisits() = CType(CType(Part(List, "gridVisits"), Infragistics.Win.UltraWinGrid.UltraGrid).DataSource, Visits.RemoteVisits())
            Dim Visit As Visits.RemoteVisits = Assert.Single(Shown)
            Assert.Equal(List.Visitor.VisitorID, Visit.VisitorID)
            Assert.Equal("Attorney visit", Visit.Purpose)
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.VisitationLogEndpoint = SavedEndpoint
            Server.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The all inmate visits report over a visit whose resident link was made, and later removed,
    ''' by users the site's user list does not hold (another site's users of the visitation log):
    ''' the row names them "Unknown User".
    ''' </summary>
    <Fact>
    Public Sub TheInmateVisitsReportNamesALinksUnlistedUsersUnknown()
        Dim Name As String = "IVR" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Dim Visit As New Visits.RemoteVisits With {.VisitID = 4711, .BadgeNumber = "B" & Name, .DateTimeVisited = Now, .RemoteVisitorName = "Visitor " & Name,
                                                   .Visiting = "Visiting " & Name, .UserID = Users(0).UserID}
        Dim Link As New Visits.RemoteEntityVisit With {.VisitID = 4711, .EntityGUID = Resident.GUIDRef, .IsActive = False, .DateCreated = Now, .UserCreated = 987654,
                                                       .DateUpdated = Now, .UserUpdated = 987655}
        Dim Report As New rptAllInmateVisits With {.Visits = {Visit}, .Users = Users, .InmateVisits = {Link}, .Residents = Residents, .Title = "Inmate Visits", .SubTitle = ""}
        Report.Run()
        Dim Text As String = String.Join(" ", Report.Document.Pages.Select(Function(Page) Page.GetText()))
        Assert.Contains("Visitor " & Name, Text)
        ' Created by one unlisted user and removed by another: both are named "Unknown User".
        Dim Row As String = System.Text.RegularExpressions.Regex.Replace(Text, "\s+", " ")
        Assert.Contains(" by Unknown User, Removed on ", Row)
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(Row, "by Unknown User").Count)
    End Sub

End Class
