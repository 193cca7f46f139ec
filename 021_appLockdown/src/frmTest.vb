' Lists the .txt scripts of a folder kept in the user options and runs the checked ones one at a
' time, each through a fresh UnitTest. It writes one line per script, plus a pass and fail tally,
' to the results box. While a script runs, the harness's progress events are raised again as this
' form's own events for the wait window, and its error and report events go to the results box or
' to report viewers. _Test holds the current harness only for the length of one script's run.
Imports libLockdown

''' <summary>
''' Program > Testing > Unit Test Center: runs the unit test scripts (the text files of the chosen
''' folder) through libLockdown's UnitTest harness and lists each script's result. The wait window
''' (modWait) follows the run through MaximumChanged, ProgressUpdate and TestLoaded.
''' </summary>
Public Class frmTest

    ''' <summary>
    ''' Each of these is raised again from the matching _Test event or from the run loop, so
    ''' listeners need not know the harness.
    ''' </summary>
    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)
    Public Event TestLoaded(ByVal TestName As String)

    ''' <summary>
    ''' Declared WithEvents so the handlers in the region below receive the harness's events; a new
    ''' harness is made for each script.
    ''' </summary>
    Private WithEvents _Test As UnitTest

    Private Sub frmTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' If reading the stored folder fails, the box keeps its current text and LoadTests
            ' decides from that.
            txtDirectory.Text = GlobalSettings.UserOptions.UnitTestCenterDirectory("")
        Catch ex As Exception
        End Try
        LoadTests()
    End Sub

    ''' <summary>
    ''' Lists the .txt scripts of the folder, by name.
    ''' </summary>
    Private Sub LoadTests()
        lstTests.Items.Clear()
        ' An empty box or a missing folder leaves the list empty instead of throwing.
        If txtDirectory.Text.Trim.Length = 0 OrElse Not IO.Directory.Exists(txtDirectory.Text.Trim) Then Exit Sub
        Dim Files() As String = IO.Directory.GetFiles(txtDirectory.Text.Trim, "*.txt")
        ' A case-insensitive sort keeps the list order the same whatever order the file system
        ' returns.
        Array.Sort(Files, StringComparer.OrdinalIgnoreCase)
        For Each FileName As String In Files
            lstTests.Items.Add(IO.Path.GetFileName(FileName))
        Next
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Using dlg As New FolderBrowserDialog
            dlg.SelectedPath = txtDirectory.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtDirectory.Text = dlg.SelectedPath
                ' Stored so the next opening of the form starts in this folder.
                GlobalSettings.UserOptions.UnitTestCenterDirectory("") = dlg.SelectedPath
                LoadTests()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A typed folder is scanned again when the box loses focus; the rebuilt list loses any checks.
    ''' </summary>
    Private Sub txtDirectory_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirectory.Leave
        LoadTests()
    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        For i As Integer = 0 To lstTests.Items.Count - 1
            lstTests.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Runs the checked scripts one after another. A script that throws is reported as failed and
    ''' the run goes on with the next one.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        If lstTests.CheckedItems.Count = 0 Then
            MessageBox.Show("Check one or more tests to run.", "Unit Test Center")
            Exit Sub
        End If

        ' The folder gets a trailing separator, so a script named a.txt in folder Tests becomes
        ' Tests plus separator plus a.txt.
        Dim Folder As String = txtDirectory.Text.Trim
        ' The harness joins script paths to this folder by plain concatenation.
        If Not Folder.EndsWith(IO.Path.DirectorySeparatorChar) Then Folder &= IO.Path.DirectorySeparatorChar
        Dim Passed As Integer = 0, Failed As Integer = 0

        txtResults.Clear()
        ' Disabled so a second run cannot start during this one; the outer Finally turns it back
        ' on.
        cmdRun.Enabled = False
        modWait.ProgressBarWait(Me, "Running unit tests...")
        Try
            For Each TestFile As String In lstTests.CheckedItems
                Dim Message As String = ""
                Dim Steps As Long = 0
                Dim Success As Boolean = False
                ' Raised before the harness is built, so the wait window shows the script's name
                ' for its whole run.
                RaiseEvent TestLoaded(TestFile)
                Try
                    _Test = New UnitTest(Folder)
                    _Test.Name = TestFile
                    _Test.Filename = Folder & TestFile
                    _Test.Database = GlobalSettings.Database
                    _Test.IgnoreBreakpoints = chkIgnoreBreakpoints.Checked
                    ' Message and Steps start empty and zero for each script and are reported
                    ' after it whatever the outcome.
                    Success = _Test.Run(Message, Steps, chkKeepChanges.Checked)
                Catch ex As Exception
                    Success = False
                    ' Appended, so any message set before the exception is kept.
                    Message &= ex.Message
                Finally
                    ' The Finally disposes each harness even when its script throws, and setting
                    ' the field to Nothing unhooks its events before the next script.
                    If _Test IsNot Nothing Then _Test.Dispose()
                    _Test = Nothing
                End Try

                If Success Then Passed += 1 Else Failed += 1
                AddResult(TestFile & ": " & If(Success, "passed", "FAILED") & " (" & Steps & " steps)")
                ' The message gets its own line only when there is one.
                If Message IsNot Nothing AndAlso Message.Length > 0 Then AddResult(Message)
            Next
        Finally
            ' The wait window closes and Run is enabled again even if a result line throws.
            modWait.CloseWait()
            cmdRun.Enabled = True
        End Try
        ' The tally is written once the loop ends, with one count per checked script.
        AddResult(Passed & " passed, " & Failed & " failed")
    End Sub

    Private Sub AddResult(ByVal Text As String)
        txtResults.AppendText(Text & vbCrLf)
    End Sub

#Region " Harness events "

    Private Sub _Test_MaximumChanged(ByVal Value As Long) Handles _Test.MaximumChanged
        RaiseEvent MaximumChanged(Value)
    End Sub

    Private Sub _Test_ProgressUpdate(ByVal Value As Long) Handles _Test.ProgressUpdate
        RaiseEvent ProgressUpdate(Value)
    End Sub

    ''' <summary>
    ''' These lines are written while the script is running, so they come before that script's pass
    ''' or fail line.
    ''' </summary>
    Private Sub _Test_MiscError(ByVal Message As String, ByVal Test As String) Handles _Test.MiscError
        AddResult(Test & ": " & Message)
    End Sub

    Private Sub _Test_TransactionStillActive() Handles _Test.TransactionStillActive
        AddResult("A database transaction was still active at the end of the test.")
    End Sub

    Private Sub _Test_AccountPoolError(ByVal PoolCount As Integer) Handles _Test.AccountPoolError
        AddResult("Account list pool count: " & PoolCount)
    End Sub

    ''' <summary>
    ''' Both report handlers open the report for viewing, not printing.
    ''' </summary>
    Private Sub _Test_PrintTrialBalance(ByVal EndDate As Date) Handles _Test.PrintTrialBalance
        modReports.RunTrialBalanceReport(modPrinting.ViewPrintEnum.View, EndDate)
    End Sub

    Private Sub _Test_PrintReconcile(ByVal Reconcile As Reconcile) Handles _Test.PrintReconcile
        modReports.RunCheckReconcileReport(modPrinting.ViewPrintEnum.View, Reconcile.ReconcileID)
    End Sub

#End Region

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

End Class
