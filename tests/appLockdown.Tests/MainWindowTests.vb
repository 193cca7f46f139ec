Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinStatusBar

''' <summary>
''' The main window as modStartup.Main opens it after the licence check and the login: Form1 with
''' its menu bar, explorer bar, status bar and the status center (ucMainStatus) in its main panel.
''' </summary>
<Collection("Program")>
Public Class MainWindowTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' A control of the window, found by its name as the designer gives it.
    ''' </summary>
    Friend Shared Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
        Return DirectCast(Parent.Controls.Find(Name, True).Single(), T)
    End Function

    <Fact>
    Public Sub MainWindowShowsMenusExplorerBarAndStatus()
        Dim MainForm As New Form1
        TFGlobals.MainForm = MainForm
        Try
            MainForm.Show()
            Application.DoEvents()

            Dim Menu As MenuStrip = Find(Of Control)(MainForm, "_Form1_Toolbars_Dock_Area_Top").Controls.OfType(Of MenuStrip).Single()
            Assert.True(Menu.Visible)
            Assert.Contains(Menu.Items.Cast(Of ToolStripItem), Function(i) i.Text = "Program")

            Dim Explorer As UltraExplorerBar = Find(Of UltraExplorerBar)(MainForm, "UltraExplorerBar1")
            Assert.True(Explorer.Visible)
            Assert.True(Explorer.Groups("Residents").Visible)
            Assert.True(Explorer.Groups("Residents").Items("EditInmate").Visible)

            Dim Status As UltraStatusBar = Find(Of UltraStatusBar)(MainForm, "UltraStatusBar1")
            Assert.True(Status.Visible)
            Assert.StartsWith("CLERK LOGGED IN SINCE", Status.Panels("UserLogin").Text)
            Assert.False(Status.Panels("InterfaceError").Visible)

            Dim Center As ucMainStatus = Find(Of ucMainStatus)(MainForm, "UcMainStatus1")
            Assert.True(Center.Visible)
        Finally
            ' Closing asks "Are you sure you want to exit?"; the test leaves the window without it.
            MainForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A clerk given only Bond Viewing in the security dialog is offered the bond menu, but not the
    ''' resident accounts (an explorer item), Receive Money (a tool) or the options (an
    ''' administrator tool); the administrator is offered all of them.
    ''' </summary>
    <Fact>
    Public Sub AUsersRightsLimitWhatTheMainWindowOffers()
        Dim Administrator As User = Globals.GlobalSettings.CurrentUser
        Dim Limited As New User
        Limited.UserName = "BONDCLERK"
        Limited.SetSecurity(User.UserAccessFlag.BondView, True)
        Dim Offered = Function(Clerk As User) As Boolean()
                          Globals.GlobalSettings.CurrentUser = Clerk
                          Using MainForm As New Form1
                              MainForm.Show()
                              Application.DoEvents()
                              Dim Menu As MenuStrip = Find(Of Control)(MainForm, "_Form1_Toolbars_Dock_Area_Top").Controls.OfType(Of MenuStrip).Single()
                              Dim Texts As New List(Of String)
                              Dim Walk As Action(Of ToolStripItemCollection) = Sub(Items)
                                                                                   For Each i As ToolStripItem In Items
                                                                                       Texts.Add(i.Text)
                                                                                       If TypeOf i Is ToolStripMenuItem Then Walk(DirectCast(i, ToolStripMenuItem).DropDownItems)
                                                                                   Next
                                                                               End Sub
                              Walk(Menu.Items)
                              Return {Find(Of UltraExplorerBar)(MainForm, "UltraExplorerBar1").Groups("Residents").Items("EditInmate").Visible,
                                      Texts.Contains("Receive Money"), Texts.Contains("Options"), Texts.Contains("Bonds")}
                          End Using
                      End Function
        Try
            Assert.Equal({False, False, False, True}, Offered(Limited))
            Assert.Equal({True, True, True, True}, Offered(Administrator))
        Finally
            Globals.GlobalSettings.CurrentUser = Administrator
        End Try
    End Sub

End Class
