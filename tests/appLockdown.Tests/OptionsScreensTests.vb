Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The options dialogs and the security around them, opened from the main window's Program menu
''': the user options and the admin options with their tabs filled, an option saved on the
''' form and read back by UserOptions, and the administrator's right that guards the options.
''' </summary>
<Collection("Program")>
Public Class OptionsScreensTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' The main window shown, with a way to close it without its exit question.
    ''' </summary>
    Friend Shared Function OpenMainWindow() As Form1
        Dim MainForm As New Form1
        TFGlobals.MainForm = MainForm
        MainForm.Show()
        Application.DoEvents()
        Return MainForm
    End Function

    Friend Shared Sub CloseMainWindow(ByVal MainForm As Form1)
        GetType(Form1).GetField("_bImmediateClose", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(MainForm, True)
        MainForm.Close()
        MainForm.Dispose()
    End Sub

    ''' <summary>
    ''' Clicks the menu item of the main window's tool with this key, as the user does.
    ''' </summary>
    Friend Shared Sub ClickTool(ByVal MainForm As Form1, ByVal Key As String)
        Dim Menu As MenuStrip = MainForm.Controls.Find("_Form1_Toolbars_Dock_Area_Top", True).Single().Controls.OfType(Of MenuStrip).Single()
        Dim Items As New List(Of ToolStripItem)
        Dim Walk As Action(Of ToolStripItemCollection) = Nothing
        Walk = Sub(c)
                   For Each i As ToolStripItem In c
                       Items.Add(i)
                       If TypeOf i Is ToolStripMenuItem Then Walk(DirectCast(i, ToolStripMenuItem).DropDownItems)
                   Next
               End Sub
        Walk(Menu.Items)
        Items.First(Function(i) TypeOf i.Tag Is ToolBase AndAlso DirectCast(i.Tag, ToolBase).Key = Key).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs Click; once a modal dialog of type T shows, Inspect runs on it and the dialog is closed
    ''' (unless Inspect closed it). Any other dialog that stays open (a message) is closed and
    ''' reported. Returns whether the dialog showed.
    ''' </summary>
    Friend Shared Function WithDialog(Of T As Form)(ByVal Click As Action, ByVal Inspect As Action(Of T), Optional ByVal Shot As String = Nothing) As Boolean
        Dim Seen As Boolean = False, Ticks As Integer = 0
        Dim Fault As Exception = Nothing, Others As New List(Of String)
        Dim Watch As New Timer With {.Interval = 250}
        AddHandler Watch.Tick,
            Sub()
                Ticks += 1
                Dim Dialog As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                If Dialog IsNot Nothing AndAlso Not Seen Then
                    Seen = True
                    Application.DoEvents()
                    Try
                        If Shot IsNot Nothing Then Screenshot(Dialog, Shot)
                        Inspect(Dialog)
                    Catch ex As Exception
                        Fault = ex
                    End Try
                    If Dialog.Visible Then Dialog.Close()
                ElseIf Ticks > 80 Then
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.Modal Then Others.Add(f.Text & ": " & DialogText(f)) : f.Close()
                    Next
                End If
            End Sub
        Watch.Start()
        Try
            Click()
        Finally
            Watch.Stop()
            Watch.Dispose()
        End Try
        If Fault IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Fault.ToString())
        If Others.Count > 0 Then Throw New Xunit.Sdk.XunitException("Other dialogs showed: " & String.Join(" | ", Others))
        Return Seen
    End Function

    ''' <summary>
    ''' The text a message box shows (Mono's message box draws it itself) or a dialog's captions.
    ''' </summary>
    Private Shared Function DialogText(ByVal f As Form) As String
        Dim Message As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If Message IsNot Nothing Then Return CStr(Message.GetValue(f))
        Return f.GetType().Name & " " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function

    ''' <summary>
    ''' A picture of the display (set SCREENSHOTS to a folder to have them).
    ''' </summary>
    Friend Shared Sub Screenshot(ByVal Window As Control, ByVal Name As String)
        Dim Folder As String = Environment.GetEnvironmentVariable("SCREENSHOTS")
        If String.IsNullOrEmpty(Folder) Then Exit Sub
        Window.Refresh()
        Application.DoEvents()
        Process.Start(New ProcessStartInfo("import", "-window root " & Path.Combine(Folder, Name & ".png")) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Private Shared Sub AssertTabsFilled(ByVal Dialog As Form)
        Dim Tabs As UltraTabControl = Dialog.Controls.Find("UltraTabControl1", True).OfType(Of UltraTabControl).First()
        Assert.True(Tabs.Tabs.Count > 1)
        For Each Tab As UltraTab In Tabs.Tabs
            If Tab.Visible AndAlso Tab.TabPage IsNot Nothing Then Assert.True(Tab.TabPage.Controls.Count > 0, "Tab " & Tab.Text & " is empty")
        Next
    End Sub

    <Fact>
    Public Sub OptionsAndAdminOptionsOpenFromProgramMenuWithTabsFilled()
        Dim MainForm As Form1 = OpenMainWindow()
        Try
            Assert.True(WithDialog(Of frmUserOptions)(Sub() ClickTool(MainForm, "Options"), AddressOf AssertTabsFilled, "UserOptions"))
            Assert.True(WithDialog(Of frmAdminOptions)(Sub() ClickTool(MainForm, "DatabaseOptions"), AddressOf AssertTabsFilled, "AdminOptions"))
            ' No wait notice is left over the main window once the dialogs are closed.
            Assert.Empty(Application.OpenForms.OfType(Of frmWait))
        Finally
            CloseMainWindow(MainForm)
        End Try
    End Sub

    <Fact>
    Public Sub OptionChangedOnTheFormAndSavedIsReadBackByUserOptions()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim Before As Boolean = Options.DisplayTransactionEntryTopMost
        Dim MainForm As Form1 = OpenMainWindow()
        Try
            Assert.True(WithDialog(Of frmUserOptions)(Sub() ClickTool(MainForm, "Options"),
                Sub(Dialog)
                    Dim Box As CheckBox = Dialog.Controls.Find("chkDisplayTransTopMost", True).OfType(Of CheckBox).First()
                    Assert.Equal(Before, Box.Checked)
                    Box.Checked = Not Before
                    ' A password option, kept encrypted, goes the same way.
                    Dialog.Controls.Find("txtAutoDriveMappingPassword", True).First().Text = "Pr1nt-share"
                    Dialog.Controls.Find("cmdSave", True).OfType(Of Button).First().PerformClick()
                End Sub))
            ' Read back as UserOptions reads it, and as the registry holds it in the database: saved
            ' site wide for all users, the name is assigned the Global priority, the one GetSettingDB
            ' reads, and its row stands at that priority with no scope ID.
            Assert.Equal(Not Before, Options.DisplayTransactionEntryTopMost)
            Assert.Equal("Pr1nt-share", Options.AutomaticDriveMappingPassword)
            Assert.Equal(CInt(clDatabase.Registry.Priority.Global), CInt(Globals.GlobalSettings.Database.SQLScalar("SELECT Priority FROM RegPriorityAssignments WHERE Name = @Name", {New System.Data.SqlClient.SqlParameter("@Name", "DispTransEntTop")})))
            Assert.Equal((Not Before).ToString(), CStr(Globals.GlobalSettings.Database.SQLScalar("SELECT Value FROM Registry WHERE Name = @Name AND Priority = @Priority AND ID = @ID",
                {New System.Data.SqlClient.SqlParameter("@Name", "DispTransEntTop"), New System.Data.SqlClient.SqlParameter("@Priority", CInt(clDatabase.Registry.Priority.Global)), New System.Data.SqlClient.SqlParameter("@ID", 0)})))
        Finally
            Options.DisplayTransactionEntryTopMost = Before
            Options.AutomaticDriveMappingPassword = ""
            CloseMainWindow(MainForm)
        End Try
    End Sub

    <Fact>
    Public Sub AdminOptionsSaveToTheirEndWithoutAnError()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim Before As Boolean = Options.PostingDetailExportEnabled
        Dim Format As TFOrderIO.OrderFormatEnum = Options.DefaultOnsiteInvExportFormat
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Saved As Boolean = False, Waited As Integer = 0
        ' Saved as its Save button does; the saved dialog closes itself (one still open after 3 s is
        ' closed), any other dialog (an error box) is kept and closed.
        Window.OnDialog = Function(f As Form)
                              If Not TypeOf f Is frmAdminOptions Then Return ReportScreenTests.Record(Seen)(f)
                              If Not Saved Then
                                  Saved = True
                                  f.Controls.Find("chkExportPostingDetails", True).OfType(Of CheckBox).First().Checked = Not Before
                                  f.BeginInvoke(New Action(AddressOf f.Controls.Find("cmdSave", True).OfType(Of Button).First().PerformClick))
                              End If
                              Waited += 1
                              Return Waited < 20
                          End Function
        Try
            Window.Watch(Sub() ClickTool(Window.MainForm, "DatabaseOptions"))
            Assert.Empty(Seen)
            ' An option the save reaches last is read back; the onsite export format the form showed is kept.
            Assert.Equal(Not Before, Options.PostingDetailExportEnabled)
            Assert.Equal(Format, Options.DefaultOnsiteInvExportFormat)
        Finally
            Options.PostingDetailExportEnabled = Before
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The jail-management interface set (Portage) shows checked in the admin options' interface
    ''' list, and a save of the options keeps it the current interface.
    ''' </summary>
    <Fact>
    Public Sub AdminOptionsShowAndKeepTheCurrentInterface()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim Before As TFFileIOBase.Interfaces = Options.CurrentLANDAVELInterface
        Dim Checked As New List(Of String)
        Options.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Portage
        Try
            AdminOptionsToolsTests.InAdminOptions(Sub(d)
                                                      Dim Interfaces As CheckedListBox = d.Controls.Find("clbInterfaces", True).OfType(Of CheckedListBox).First()
                                                      Checked.AddRange(Interfaces.CheckedItems.Cast(Of Object).Select(Function(i) i.ToString))
                                                      AdminOptionsToolsTests.ClickOnItsTab(d, "cmdSave")
                                                  End Sub)
            Assert.Equal({"Portage"}, Checked)
            Assert.Equal(TFFileIOBase.Interfaces.Portage, Options.CurrentLANDAVELInterface)
        Finally
            Options.CurrentLANDAVELInterface = Before
        End Try
    End Sub

    <Fact>
    Public Sub EachProgramAndHelpEntryOpensItsScreen()
        Dim Window As New ScreenEntries
        Try
            Dim Failed As List(Of String) = Window.Failures({
                "M|Users|frmUsers", "M|UserReports|ucUserReports", "M|Preferences|frmUserPreferences",
                "M|Password|frmPasswordEdit", "M|About Lockdown|frmAbout"})
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UserWithoutAdministratorRightIsRefusedTheOptions()
        Dim Admin As User = Globals.GlobalSettings.CurrentUser
        Dim Clerk As New User
        Clerk.UserName = "NOADMIN"
        Clerk.FirstName = "Plain"
        Clerk.LastName = "Clerk"
        Clerk.Password = "Secret#2026"
        Clerk.IsActive = True
        Clerk.DBNew(Nothing)
        Dim MainForm As Form1 = OpenMainWindow()
        Try
            Dim PressF12 As Action = Sub() MainForm.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(MainForm, {New KeyEventArgs(Keys.F12)})
            Globals.GlobalSettings.CurrentUser = Clerk
            Assert.False(WithDialog(Of frmUserOptions)(PressF12, Sub(d)
                                                                 End Sub))
            Globals.GlobalSettings.CurrentUser = Admin
            Assert.True(WithDialog(Of frmUserOptions)(PressF12, Sub(d)
                                                                End Sub))
        Finally
            Globals.GlobalSettings.CurrentUser = Admin
            CloseMainWindow(MainForm)
        End Try
    End Sub

    <Fact>
    Public Sub PasswordChangedFromTheProgramMenuClosesTheDialogAndClearsTheForcedReset()
        Dim Admin As User = Globals.GlobalSettings.CurrentUser
        Dim Clerk As New User
        Clerk.UserName = "PWCHANGE"
        Clerk.FirstName = "Forced"
        Clerk.LastName = "Reset"
        Clerk.Password = "Secret#2026"
        Clerk.ForcePasswordReset = True
        Clerk.IsActive = True
        Clerk.DBNew(Nothing)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Result As DialogResult = DialogResult.None
        Window.OnDialog = Function(f As Form)
                              If Not TypeOf f Is frmPasswordEdit OrElse Result <> DialogResult.None Then Return ReportScreenTests.Record(Seen)(f)
                              f.Controls.Find("txtCurrentPassword", True).Single().Text = "Secret#2026"
                              f.Controls.Find("txtNewPassword", True).Single().Text = "Changed#2027"
                              f.Controls.Find("txtNewPasswordConfirm", True).Single().Text = "Changed#2027"
                              DirectCast(f.Controls.Find("cmdSave", True).Single(), Button).PerformClick()
                              Result = If(f.DialogResult = DialogResult.None, DialogResult.Abort, f.DialogResult)
                              Return True
                          End Function
        Try
            Globals.GlobalSettings.CurrentUser = Clerk
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Password"))
        Finally
            Globals.GlobalSettings.CurrentUser = Admin
            Window.Close()
        End Try
        Assert.Empty(Seen)
        Assert.Equal(DialogResult.OK, Result)
        Dim Saved As New UserList
        Saved.DBFind(UserList.DBFindEnum.ByUserID, Clerk.UserID)
        Assert.False(Saved(0).ForcePasswordReset)
        Assert.True(Saved(0).IsPasswordMatch("CHANGED#2027"))
    End Sub

    ''' <summary>
    ''' On a user's security dialog the Administrator preset ticks Settlements; a lower preset picked
    ''' after it, Resident View Only, clears the box again, so the user is not saved with that right.
    ''' </summary>
    <Fact>
    Public Sub ALowerAccessPresetPickedAfterAdministratorClearsSettlements()
        Using Security As New frmUserSecurity
            Dim Level As Infragistics.Win.UltraWinEditors.UltraComboEditor = DirectCast(Security.Controls.Find("cmbAccessLevel", True).Single(), Infragistics.Win.UltraWinEditors.UltraComboEditor)
            Dim Settlements As Infragistics.Win.UltraWinEditors.UltraCheckEditor = DirectCast(Security.Controls.Find("chkSettlements", True).Single(), Infragistics.Win.UltraWinEditors.UltraCheckEditor)
            Dim Ticked As New List(Of Boolean)
            For Each Preset As String In {"Administrator", "Resident View Only"}
                Level.SelectedIndex = Level.Items.Cast(Of Infragistics.Win.ValueListItem).ToList().FindIndex(Function(i) i.DisplayText = Preset)
                CommissaryCycleTests.Handle(Security, "cmbAccessLevel_SelectionChangeCommitted")
                Ticked.Add(Settlements.Checked)
            Next
            Assert.Equal({True, False}, Ticked)
        End Using
    End Sub

End Class
