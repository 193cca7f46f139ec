' Drives report screens through the main window the way a user would. ClickMenu calls Form1's
' private toolbar click handler through reflection to open a screen, and the screen's View button
' is then pressed inside ScreenEntries.Watch. Each test checks which control ends up on top of the
' display stack. Record supplies the dialog hook that logs every dialog shown, so a failure
' message can say what appeared. The tests share the "Program" collection's fixture, so they run
' one after another against the same database and logged-in user.
Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Reports run from their screens: the screen's View button runs its report (modReports' Run
''' functions or the screen's own) through ShowReport into the report viewer on top of the main
''' window.
''' </summary>
<Collection("Program")>
Public Class ReportScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>Clicks the menu tool of the key through the handler Form1 joins to ToolClick.</summary>
    Friend Shared Sub ClickMenu(ByVal MainForm As Form1, ByVal Key As String)
        ' The toolbars manager is a private field, so reflection reaches it; it is both the sender
        ' and the source of the clicked tool.
        Dim Manager As UltraToolbarsManager = DirectCast(GetType(Form1).GetField("_UltraToolbarsManager1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(MainForm), UltraToolbarsManager)
        Try
            GetType(Form1).GetMethod("UltraToolbarsManager1_ToolClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainForm, {Manager, New ToolClickEventArgs(Manager.Tools(Key))})
        Catch ex As TargetInvocationException
            ' Rethrowing the inner exception gives callers the handler's own exception type and
            ' message instead of the reflection wrapper.
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Keeps the type and message of each dialog that shows, before the window closes it.</summary>
    Friend Shared Function Record(ByVal Seen As List(Of String)) As Func(Of Form, Boolean)
        Return Function(f As Form)
                   ' Only dialogs that declare a private msgbox_text field add their text in
                   ' brackets; any other dialog is logged by its type name alone.
                   Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                   Seen.Add(f.GetType.Name & If(t Is Nothing, "", " [" & CStr(t.GetValue(f)) & "]"))
                   Return False
               End Function
    End Function

    ''' <summary>
    ''' Per Diem Invoicing on a site whose customers are all closed, so none is offered: View runs
    ''' no report and the screen stays open.
    ''' </summary>
    <Fact>
    Public Sub PerDiemViewWithNoCustomerToPickRunsNothing()
        ResidentScreenTests.OnANewSite("PER DIEM SITE", Sub()
                                                            ' Customers are closed with a parameterised update
                                                            ' on their entity group, so the screen has no
                                                            ' customer to offer.
                                                            Globals.GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET IsActive = 0 WHERE EntityGroup = @Group", False, New ArrayList From {New System.Data.SqlClient.SqlParameter("@Group", CInt(FinancialEntity.EntityGroupEnum.Customer))})
                                                            Dim Window As New ScreenEntries
                                                            Try
                                                                Window.Watch(Sub() ClickMenu(Window.MainForm, "PerDiemInvoicing"))
                                                                Dim Screen As ucPerDiemReports = DirectCast(Window.TopScreen(), ucPerDiemReports)
                                                                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                                                                ' If the same screen is still on top after View,
                                                                ' then neither the viewer nor any other screen was
                                                                ' pushed.
                                                                Assert.Same(Screen, Window.TopScreen())
                                                            Finally
                                                                Window.Close()
                                                            End Try
                                                        End Sub)
    End Sub

    <Fact>
    Public Sub ReportScreensViewTheirReportsInTheViewer()
        Dim Window As New ScreenEntries
        Dim Failed As New List(Of String)
        Dim Seen As New List(Of String)
        Window.OnDialog = Record(Seen)
        Try
            ' menu key | report screen | the check box of a report
            For Each Entry As String In {"Audit|ucAuditPrinting|chkBalanceSheet",
                                          "ResidentReports|ucResBalancePrinting|chkResidentLocations", "Payroll Reports|ucPayrollReports|chkCurrentJobAssignments",
                                          "WRReports|ucWorkReleaseReports|chkUnpaidSignouts"}
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Try
                    Window.Watch(Sub() ClickMenu(Window.MainForm, p(0)))
                    Dim Screen As Control = Window.TopScreen()
                    ' A missing or wrong screen is recorded together with the dialogs seen, and
                    ' View is not pressed for that entry.
                    If Screen Is Nothing OrElse Screen.GetType.Name <> p(1) Then
                        Failed.Add(Entry & ": showed " & If(Screen Is Nothing, "nothing", Screen.GetType.Name) & " " & String.Join("; ", Seen))
                    Else
                        If p(2).Length > 0 Then MainWindowTests.Find(Of CheckBox)(Screen, p(2)).Checked = True
                        Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                        Dim Top As Control = Window.TopScreen()
                        If Not TypeOf Top Is ucReportViewer Then Failed.Add(Entry & ": View showed " & If(Top Is Nothing, "nothing", Top.GetType.Name) & " " & String.Join("; ", Seen))
                    End If
                Catch ex As Exception
                    ' Only the first stack frame is kept, so each failure stays on one line of the
                    ' final message.
                    Failed.Add(Entry & ": " & ex.GetType.Name & " " & ex.Message & " " & ex.StackTrace.Split(CChar(vbLf)).FirstOrDefault)
                End Try
                ' Every screen is closed, including after a failure, so the next entry opens its
                ' menu from the bare main window.
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            ' A single assertion after the loop reports every failing screen at once, one per
            ' line.
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
