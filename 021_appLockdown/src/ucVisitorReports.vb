' Runs the facility's visitation reports for one period. Each of six check boxes adds a report,
' for the whole facility or for the single user picked in cmbUsers. Start must run first to set
' today's period and load the users this person may see. RunReports checks the user choice, then
' runs each checked report in turn behind a wait form.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The facility's visitation reports (Visitation > Visitation Reports): visitors added, visits
''' signed out and sign-in times overridden, for all users or one user, in a period.
''' </summary>
Public Class ucVisitorReports

    ''' <summary>
    ''' Run by DisplayStack when the screen opens: today's period and the user list.
    ''' </summary>
    Public Sub Start()
        dtStartDate.Value = Today
        dtEndDate.Value = Today
        Dim Users As New UserList
        ' Managers get every active user; others get only their own default facility's active
        ' users.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
            Users.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        Else
            Users.DBFind(UserList.DBFindEnum.ActiveByDefaultFacilityID, GlobalSettings.CurrentUser.DefaultFacilityID)
        End If
        cmbUsers.Items.Clear()
        For Each usr As User In Users
            cmbUsers.Items.Add(usr, usr.UserName)
        Next
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim StartDate As Date = CDate(dtStartDate.Value).Date
        Dim EndDate As Date = MaxDayDate(CDate(dtEndDate.Value))
        ' One selected user serves all three by-user reports, so a user is required if any of them
        ' is checked.
        Dim ByUser As Boolean = chkVisitorsByUser.Checked OrElse chkSignedOutByUser.Checked OrElse chkOverriddenByUser.Checked
        If ByUser AndAlso cmbUsers.SelectedItem Is Nothing Then
            MsgBox("Please select a user first.", MsgBoxStyle.Exclamation, "No User")
            Exit Sub
        End If
        Dim usr As User = Nothing
        ' usr stays Nothing when only facility-wide reports are checked.
        If ByUser Then usr = CType(cmbUsers.SelectedItem.DataValue, User)
        Dim wait As New frmWait
        Try
            wait.Message = "Preparing Reports"
            wait.TopMost = False
            wait.Show()
            wait.Refresh()
            ' Reports run one after another in this fixed order; with no box checked, the wait
            ' form opens and closes with nothing run.
            If chkVisitorsForFacility.Checked Then RunVisitorsForFacilityReport(Destination, StartDate, EndDate)
            If chkVisitorsByUser.Checked Then RunVisitorsAddedByUserReport(Destination, usr, StartDate, EndDate)
            If chkSignedOutForFacility.Checked Then RunVisitsSignedOutByFacilityReport(Destination, StartDate, EndDate)
            If chkSignedOutByUser.Checked Then RunVisitsSignedOutByUserReport(Destination, usr, StartDate, EndDate)
            If chkOverriddenForFacility.Checked Then RunVisitsOverriddenByFacilityReport(Destination, StartDate, EndDate)
            If chkOverriddenByUser.Checked Then RunVisitsOverriddenByUserReport(Destination, usr, StartDate, EndDate)
        Finally
            ' The wait form is closed even when a report throws.
            wait.Close()
        End Try
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub lblAllDates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAllDates.Click
        ' Toggles between all dates and today, in the same way as the visitor screen's
        ' lblAllDates.
        If lblAllDates.Text = "All Dates" Then
            dtStartDate.Value = New Date(1900, 1, 1)
            lblAllDates.Text = "Today"
        Else
            dtStartDate.Value = Today
            lblAllDates.Text = "All Dates"
        End If
    End Sub

End Class
