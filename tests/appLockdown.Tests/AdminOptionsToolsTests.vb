Imports System.Reflection
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The tools of Program › Admin Options run to their result (issue 48), each clicked on the tab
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
    ''' in the dialog into their own box; the backup folder's button (hidden, as the first commit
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

End Class
