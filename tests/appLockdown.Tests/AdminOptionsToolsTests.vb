Imports System.Reflection
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The tools of Program › Admin Options run to their result, each clicked on the tab
''' that shows it, as the user does, with the dialogs it opens answered.
''' </summary>
<Collection("Program")>
Public Class AdminOptionsToolsTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' Opens Admin Options from the Program menu and runs Work on it once it shows. Each other
    ''' dialog that shows is recorded (type [text]) and handed to Answer; one Answer leaves alone
    ''' (returns False for) is closed, a message box by its cancel (else accept) button. Returns
    ''' what showed.
    ''' </summary>
    Friend Shared Function InAdminOptions(ByVal Work As Action(Of frmAdminOptions), Optional ByVal Answer As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Started As Boolean = False, Done As Boolean = False
        Dim Fault As Exception = Nothing
        Window.OnDialog = Function(f As Form)
                              If TypeOf f Is frmAdminOptions Then
                                  If Not Started Then
                                      Started = True
                                      f.BeginInvoke(New Action(Sub()
                                                                   Try
                                                                       Work(DirectCast(f, frmAdminOptions))
                                                                   Catch ex As Exception
                                                                       Fault = ex
                                                                   End Try
                                                                   Done = True
                                                               End Sub))
                                  End If
                                  Return Not Done
                              End If
                              If Not Seen.Contains(f.GetType.Name & TextOf(f)) Then Seen.Add(f.GetType.Name & TextOf(f))
                              Return Answer IsNot Nothing AndAlso Answer(f)
                          End Function
        Try
            Window.Watch(Sub() OptionsScreensTests.ClickTool(Window.MainForm, "DatabaseOptions"))
        Finally
            Window.Close()
        End Try
        If Fault IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Fault.ToString() & vbLf & String.Join(vbLf, Seen))
        Return Seen
    End Function

    Private Shared Function TextOf(ByVal f As Form) As String
        Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(t Is Nothing, "", " [" & CStr(t.GetValue(f)) & "]")
    End Function

    ''' <summary>Selects the tab that holds the control and clicks the control, as the user does.</summary>
    Friend Shared Sub ClickOnItsTab(ByVal Dialog As Form, ByVal Name As String)
        Dim c As Control = Dialog.Controls.Find(Name, True).First()
        Dim Page As Control = c.Parent
        While Page IsNot Nothing AndAlso Not TypeOf Page Is UltraTabPageControl
            Page = Page.Parent
        End While
        Dim Tabs As UltraTabControl = Dialog.Controls.Find("UltraTabControl1", True).OfType(Of UltraTabControl).First()
        If Page IsNot Nothing Then Tabs.SelectedTab = Tabs.Tabs.Cast(Of UltraTab).First(Function(t) t.TabPage Is Page)
        Application.DoEvents()
        If TypeOf c Is Button Then DirectCast(c, Button).PerformClick() Else c.GetType.GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Database › Rebuild Indexes on each site of the site list: the script's cursor over the
    ''' site's tables rebuilds the indexes of each, and the tool says so.
    ''' </summary>
    <Fact>
    Public Sub RebuildIndexesRunsOnEachSite()
        Dim Sites As New List(Of String)
        Dim Seen As List(Of String) = InAdminOptions(Sub(d)
                                                         Dim Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor = d.Controls.Find("cmbActiveSites", True).OfType(Of Infragistics.Win.UltraWinEditors.UltraComboEditor).First()
                                                         For i As Integer = 0 To Combo.Items.Count - 1
                                                             Combo.SelectedIndex = i
                                                             Sites.Add(CType(Combo.SelectedItem.DataValue, Site).Name)
                                                             ClickOnItsTab(d, "cmdRebuildIndexes")
                                                         Next
                                                     End Sub)
        Assert.Equal(Sites.Select(Function(n) "MessageBoxForm [Index Rebuild complete for " & n & ".]"), Seen)
    End Sub

    ''' <summary>
    ''' Answers Mono's folder dialog with the folder given, as picked in its tree, and OK.
    ''' </summary>
    Friend Shared Function ChooseFolder(ByVal Folder As String) As Func(Of Form, Boolean)
        Return Function(f As Form)
                   If f.GetType.Name <> "DialogForm" Then Return False
                   Dim Dialog As Object = f.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                   Dialog.GetType.GetField("selectedPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Dialog, Folder)
                   f.AcceptButton.PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' The folder buttons, clicked on their tab with its interface chosen, put the folder chosen
    ''' in the dialog into their own box; the backup folder's button (hidden, as the program
    ''' has it) into the backup folder box, not the shared folder's.
    ''' </summary>
    <Fact>
    Public Sub FolderButtonsPutTheChosenFolderInTheirBox()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "chosen-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim Boxes As New List(Of String)
        InAdminOptions(Sub(d)
                           Dim SharedBefore As String = d.Controls.Find("txtSharedFolder", True).First().Text
                           Dim Backup As Control = d.Controls.Find("cmdBackupFolder", True).First()
                           Backup.GetType.GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Backup, {EventArgs.Empty})
                           Boxes.Add(d.Controls.Find("txtBackupFolder", True).First().Text)
                           Assert.Equal(SharedBefore, d.Controls.Find("txtSharedFolder", True).First().Text)
                           Dim Interfaces As CheckedListBox = d.Controls.Find("clbInterfaces", True).OfType(Of CheckedListBox).First()
                           Interfaces.SetItemChecked(Interfaces.Items.Cast(Of Object).ToList.FindIndex(Function(i) i.ToString = "BluHorse"), True)
                           For Each Pair As String In {"cmdJPayDepositImportFolder|txtJPayDepositImportFolder", "cmdJPayResidentExportFolder|txtJPayResidentExportFolder",
                                                       "cmdZalnoriaBondImportFolder|txtZalnoriaBondImportFolder", "cmdCalendarEventFolder|txtCalendarEventFolder",
                                                       "cmdIssueExportFolder|txtIssueExportFolder", "cmdBluHorseBondingImportFolder|txtBluHorseBondingFolder"}
                               ClickOnItsTab(d, Pair.Split("|"c)(0))
                               Boxes.Add(d.Controls.Find(Pair.Split("|"c)(1), True).First().Text)
                           Next
                       End Sub, ChooseFolder(Folder))
        Directory.Delete(Folder)
        Assert.Equal(Enumerable.Repeat(Folder, 7), Boxes)
    End Sub

    ''' <summary>
    ''' Answers the dialogs in turn with the entries given: a message box by the button of that
    ''' text, the access code and input boxes by typing the entry and OK, a file dialog by typing
    ''' the file's name and OK. A dialog that comes when no entry is left is not answered.
    ''' </summary>
    Friend Shared Function Answers(ByVal ParamArray Entries As String()) As Func(Of Form, Boolean)
        Dim Script As New Queue(Of String)(Entries)
        Return Function(f As Form)
                   If Script.Count = 0 Then Return False
                   Dim Entry As String = Script.Dequeue()
                   Dim Controls As New List(Of Control)
                   Dim Walk As Action(Of Control) = Nothing
                   Walk = Sub(c)
                              Controls.Add(c)
                              For Each Child As Control In c.Controls
                                  Walk(Child)
                              Next
                          End Sub
                   Walk(f)
                   If f.GetType.Name = "MessageBoxForm" Then
                       Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = Entry).PerformClick()
                   ElseIf f.GetType.Name = "DialogForm" Then
                       Dim Dialog As Object = f.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                       DirectCast(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog), ComboBox).Text = Entry
                       f.AcceptButton.PerformClick()
                   Else
                       Dim Box As Control = If(Controls.FirstOrDefault(Function(c) c.Name = "txtData"), Controls.OfType(Of TextBox).First())
                       Box.Text = Entry
                       Dim OK As Control = If(Controls.FirstOrDefault(Function(c) c.Name = "cmdOK"), CType(f.AcceptButton, Control))
                       DirectCast(OK, Button).PerformClick()
                   End If
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' SQL Browser, behind its warning and access code, runs each query typed and shows its rows
    ''' in its own columns: a query with no rows shows an empty table, and the next query only its
    ''' own columns, in its SELECT order.
    ''' </summary>
    <Fact>
    Public Sub SqlBrowserShowsTheRowsOfTheQuery()
        Dim Shown As New List(Of String)
        Dim Seen As List(Of String) = InAdminOptions(Sub(d)
                                                         ClickOnItsTab(d, "lblSQLBrowser")
                                                         Dim Browser As Control = TFGlobals.MainForm.Controls.Find("MainPanel", True).Single().Controls.OfType(Of ucSQLBrowser).Single()
                                                         Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = MainWindowTests.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Browser, "gridSQL")
                                                         For Each Query As String In {"SELECT Name FROM Entities WHERE EntityID <= 3 ORDER BY EntityID", "SELECT Name FROM Entities WHERE EntityID < 0", "SELECT EntityID FROM Entities WHERE EntityID = 2", "SELECT Name, EntityID FROM Entities WHERE EntityID = 2"}
                                                             Browser.Controls.Find("txtQuery", True).Single().Text = Query
                                                             DirectCast(Browser.Controls.Find("cmdQuery", True).Single(), Button).PerformClick()
                                                             Shown.Add(String.Join(",", Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText)) & ":" &
                                                                       String.Join(",", Grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells(0).Value))))
                                                         Next
                                                     End Sub, Answers("Yes", "TURTLE"))
        Assert.Equal(2, Seen.Count)
        Assert.Equal({"Name:Commissary,General Fund,Over / Short", "Name:", "EntityID:2", "Name,EntityID:General Fund"}, Shown)
    End Sub

    ''' <summary>
    ''' SQL Browser runs a filtered update whose WHERE begins a new line of the query box.
    ''' </summary>
    <Fact>
    Public Sub SqlBrowserRunsAFilteredUpdateWrittenOnTwoLines()
        Dim Entity As FinancialEntity = OpenSite.OpenEntity("SQL" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        InAdminOptions(Sub(d)
                           ClickOnItsTab(d, "lblSQLBrowser")
                           Dim Browser As Control = TFGlobals.MainForm.Controls.Find("MainPanel", True).Single().Controls.OfType(Of ucSQLBrowser).Single()
                           Browser.Controls.Find("txtQuery", True).Single().Text = "UPDATE Entities SET Comment = 'TWO LINES'" & vbCrLf & "WHERE EntityID = " & Entity.EntityID
                           DirectCast(Browser.Controls.Find("cmdQuery", True).Single(), Button).PerformClick()
                       End Sub, Answers("Yes", "TURTLE"))
        Assert.Equal("TWO LINES", CStr(Globals.GlobalSettings.Database.SQLScalar("SELECT Comment FROM Entities WHERE EntityID = @ID", {New System.Data.SqlClient.SqlParameter("@ID", Entity.EntityID)})))
    End Sub

    ''' <summary>
    ''' Receipt View, behind its access code, makes a site's WarehouseReceipts view over the
    ''' customers of the site chosen in the active sites list; on another site than that one the
    ''' view is still there for the program's next connection, after the tool is closed (the SQL
    ''' Server stand-in made a view over another database for the tool's connection only).
    ''' </summary>
    <Fact>
    Public Sub ReceiptViewMakesAViewOverTheChosenSiteThatLasts()
        Dim Home As Site = Globals.GlobalSettings.Site
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim ID As Integer = CInt(Globals.GlobalSettings.Database.SQLScalar("INSERT INTO CustomerEntities (SSNString) VALUES (@SSN); SELECT MAX(CustomerEntityID) FROM CustomerEntities", {New System.Data.SqlClient.SqlParameter("@SSN", Tag)}))
        ResidentScreenTests.OnANewSite("RECEIPT SITE",
            Sub()
                Dim Seen As List(Of String) = InAdminOptions(Sub(d)
                                                                 Dim Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(d, "cmbActiveSites")
                                                                 For i As Integer = 0 To Combo.Items.Count - 1
                                                                     If CType(Combo.Items(i).DataValue, Site).SiteID = Home.SiteID Then Combo.SelectedIndex = i
                                                                 Next
                                                                 ClickOnItsTab(d, "lblCreateReceiptView")
                                                             End Sub, Answers("OK", "<RECEIPT_VIEW_PASSWORD>", "OK"))
                Assert.Contains("MessageBoxForm [View Created into database " & Home.SiteID & "]", Seen)
                System.Data.SqlClient.SqlConnection.ClearAllPools()
                Assert.Equal(Tag, WarehouseReceipt.GetResidentIDForReceiptNumber(CStr(ID)))
            End Sub)
    End Sub

    ''' <summary>
    ''' With the backup folder typed and saved: Backup Now writes the site's backup, Restore makes
    ''' a new site from it that holds the site's residents, and Delete Site removes that site again
    ''' (the SQL Server stand-in refused RESTORE).
    ''' </summary>
    <Fact>
    Public Sub BackupNowAndRestoreMakeASiteWithTheResidentsAndDeleteSiteRemovesIt()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "backups-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim Tag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("BAK" & Tag, FinancialEntity.EntityGroupEnum.Resident, 700)
        InAdminOptions(Sub(d)
                           d.Controls.Find("txtBackupFolder", True).Single().Text = Folder
                           ClickOnItsTab(d, "cmdSave")
                       End Sub)
        Dim Backup As String = Path.Combine(Folder, Globals.GlobalSettings.Site.Code.Trim & "_MAN.bak")
        Dim Seen As List(Of String) = InAdminOptions(Sub(d)
                                                         ClickOnItsTab(d, "cmdBackupNow")
                                                         ClickOnItsTab(d, "cmdRestore")
                                                     End Sub, Answers("OK", "Yes", "Restored " & Tag, Backup, "OK"))
        Assert.Contains("MessageBoxForm [Restore successful.]", Seen)
        Dim Sites As New SiteList
        Sites.DBFind(SiteList.DBFindEnum.All, 0)
        Dim Restored As Site = Sites.Cast(Of Site).Single(Function(s) s.Name = "Restored " & Tag)
        Assert.Equal(1, CInt(Globals.GlobalSettings.Database.SQLScalar("SELECT COUNT(*) FROM " & Restored.DBName & ".dbo.Entities WHERE EntityID = @ID", {New System.Data.SqlClient.SqlParameter("@ID", Resident.EntityID)})))
        Seen = InAdminOptions(Sub(d)
                                  Dim Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(d, "cmbActiveSites")
                                  For i As Integer = 0 To Combo.Items.Count - 1
                                      If CType(Combo.Items(i).DataValue, Site).SiteID = Restored.SiteID Then Combo.SelectedIndex = i
                                  Next
                                  ClickOnItsTab(d, "cmdDBDelete")
                              End Sub, Answers("Yes", "ABC123", "OK"))
        Assert.Contains("MessageBoxForm [Site backed up and deleted from the server.]", Seen)
        Sites.DBFind(SiteList.DBFindEnum.All, 0)
        Assert.DoesNotContain(Sites.Cast(Of Site), Function(s) s.Name = "Restored " & Tag)
    End Sub

    ''' <summary>
    ''' Archive, run on the database server's station, keeps the site as it was in a new archive
    ''' site and leaves the site without its residents and transactions (on a site of its own).
    ''' </summary>
    <Fact>
    Public Sub ArchiveOnTheServerKeepsTheSiteInAnArchiveSiteAndEmptiesIt()
        ResidentScreenTests.OnANewSite("ARCHIVED SITE",
            Sub()
                Dim Folder As String = Path.Combine(Path.GetTempPath(), "archive-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(Folder)
                Globals.GlobalSettings.SiteOptions.DBBackupPath = Folder
                Dim Resident As FinancialEntity = OpenSite.OpenEntity("ARCHIVED1", FinancialEntity.EntityGroupEnum.Resident, 500)
                ' The station is the server: config.ini names the server by the station's name.
                Dim Server As String = Globals.GlobalSettings.StationConfig.ServerName
                Globals.GlobalSettings.StationConfig.ServerName = Globals.GlobalSettings.Station.Name
                Dim Seen As List(Of String)
                Try
                    Seen = InAdminOptions(Sub(d) ClickOnItsTab(d, "cmdArchive"), Answers("Yes", "<ARCHIVE_PASSWORD>", "OK"))
                Finally
                    Globals.GlobalSettings.StationConfig.ServerName = Server
                End Try
                Assert.Contains("MessageBoxForm [Archive Complete.]", Seen)
                Dim Sites As New SiteList
                Sites.DBFind(SiteList.DBFindEnum.All, 0)
                Dim Archive As Site = Sites.Cast(Of Site).Single(Function(s) s.Name = "ARCHIVE ARCHIVED SITE")
                Assert.Equal(1, CInt(Globals.GlobalSettings.Database.SQLScalar("SELECT COUNT(*) FROM " & Archive.DBName & ".dbo.Entities WHERE EntityID = " & Resident.EntityID)))
                Assert.Equal(0, CInt(Globals.GlobalSettings.Database.SQLScalar("SELECT COUNT(*) FROM Entities WHERE EntityID = " & Resident.EntityID)))
            End Sub)
    End Sub

    ''' <summary>
    ''' Transaction Void Import, behind its access code, voids the transactions its file lists (a
    ''' resident's bill, whose amount comes back to him); Edit Priorities gives an option the
    ''' priority chosen on its icon.
    ''' </summary>
    <Fact>
    Public Sub VoidImportVoidsTheListedBillAndEditPrioritiesSavesThePriorityChosen()
        Dim Tag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("VOID" & Tag, FinancialEntity.EntityGroupEnum.Resident, 1500)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("FVOID" & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Bill As Long = Resident.BillInternal(Nothing, Fund, 400, "Haircut", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now)
        Dim Voids As String = Path.Combine(Path.GetTempPath(), "voids-" & Tag & ".txt")
        File.WriteAllText(Voids, Bill & vbCrLf)
        InAdminOptions(Sub(d) ClickOnItsTab(d, "lblTransactionVoidImport"), Answers("<VOID_IMPORT_PASSWORD>", Voids))
        Assert.Equal(1500L, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Dim Hash As String = Globals.GlobalSettings.UserOptions.ControlHash("chkAutoUpdate")
        Dim Before As clDatabase.Registry.Priority = Globals.GlobalSettings.Registry.GetSettingPriorityDB(Hash, Globals.GlobalSettings.Database)
        Try
            InAdminOptions(Sub(d)
                               ClickOnItsTab(d, "cmdEditPriorities")
                               ClickOnItsTab(d, "picchkAutoUpdate")
                           End Sub, Function(f)
                                        If Not TypeOf f Is frmEditPriority Then Return Answers("<PRIORITY_PASSWORD>")(f)
                                        DirectCast(f.Controls.Find("cmdStation", True).Single(), Button).PerformClick()
                                        Return True
                                    End Function)
            Assert.Equal(clDatabase.Registry.Priority.Station, Globals.GlobalSettings.Registry.GetSettingPriorityDB(Hash, Globals.GlobalSettings.Database))
        Finally
            Globals.GlobalSettings.Registry.SaveSettingPriorityDB(Hash, Before, Globals.GlobalSettings.Database)
        End Try
    End Sub

End Class
