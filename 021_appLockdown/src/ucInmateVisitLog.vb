' A user control that collects a date range, an active-or-all choice and an optional user, inmate
' and visitor, then runs each checked visit-log report for viewing or printing. Start must run
' first: it sets both dates to today, selects the first inclusion option and fills the user combo.
' The inmate and visitor come from the embedded finder controls' AccountSelected events and are
' held in fields until RunReports checks and uses them. RunReports checks every needed selection
' before any report runs.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals
Public Class ucInmateVisitLog

    Dim _UserList As New UserList
    ''' <summary>
    ''' Starts False and is only ever set True, by the user search picture, so every later reload of
    ''' the combo also lists inactive users.
    ''' </summary>
    Dim _ShowAllUsers As Boolean = False
    Dim _StartDate As Date
    Dim _EndDate As Date
    ''' <summary>
    ''' Stays Nothing until a committed selection arrives; RunReports refuses visitor reports while
    ''' it is Nothing.
    ''' </summary>
    Private _SelectedVisitor As VisitationLogService.RemoteVisitor
    Private _SelectedInmate As FinancialEntity

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim usr As User
        ' If optInclude has neither index 0 nor 1 checked, this default of True is what the
        ' reports receive.
        Dim bRunActiveOnly As Boolean = True ' or false
        Dim RunByInmate As Boolean = False
        Dim RunByUser As Boolean = False
        Dim RunByVisitor As Boolean = False

        ' Drops the time of day, so a start value of 3/5 at 2:30 PM becomes 3/5 at 12:00:00 AM and
        ' the whole first day is included.
        _StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        _EndDate = MaxDayDate(CDate(dtEndDate.Value))
        Dim wait As New frmWait

        Try
            wait.Message = "Preparing Reports"
            wait.TopMost = False
            wait.Show()
            wait.Refresh()

            If optInclude.CheckedIndex = 0 Then
                bRunActiveOnly = True
            ElseIf optInclude.CheckedIndex = 1 Then
                bRunActiveOnly = False
            End If

            If chkVisitsByUser.Checked Then
                RunByUser = True
            End If

            ' The removed-visits report is also run per inmate, so it needs the same inmate check
            ' as the by-inmate report.
            If chkVisitsByInmate.Checked OrElse chkRemovedInmateVisits.Checked Then
                RunByInmate = True
            End If

            If chkVisitsByVisitor.Checked Then
                RunByVisitor = True
            End If


            ' All three checks run before any report, so one missing selection stops every report.
            ' Exit Sub still passes through Finally, which closes the wait form.
            If RunByUser AndAlso cmbUsers.SelectedIndex < 0 Then
                MsgBox("Please select a user first.", MsgBoxStyle.Exclamation, "No User")
                Exit Sub
            End If

            If RunByInmate AndAlso _SelectedInmate Is Nothing Then
                MsgBox("Please select an inmate first.", MsgBoxStyle.Exclamation, "No Inmate")
                Exit Sub
            End If

            If RunByVisitor AndAlso _SelectedVisitor Is Nothing Then
                MsgBox("Please select a visitor first.", MsgBoxStyle.Exclamation, "No Visitor")
                Exit Sub
            End If

            If chkVisitsByUser.Checked Then

                ' DataValue holds the User object that LoadUserCombo stored for this entry.
                usr = cmbUsers.SelectedItem.DataValue

                RunInmateVisitsByUserReport(Destination, usr, _StartDate, _EndDate, bRunActiveOnly)
            End If


            If chkVisitsByInmate.Checked Then
                modReports.RunInmateVisitsByInmateReport(Destination, _SelectedInmate, _StartDate, _EndDate, bRunActiveOnly)
            End If

            If chkRemovedInmateVisits.Checked Then
                modReports.RunRemovedInmateVisitsReportByInmate(Destination, _SelectedInmate, _StartDate, _EndDate)
            End If

            If chkVisitsByVisitor.Checked Then
                RunInmateVisitsByVisitorReport(Destination, _SelectedVisitor, _StartDate, _EndDate, bRunActiveOnly)
            End If

            ' The facility reports take no user, inmate or visitor, so they need no selection.
            If chkVisitsByFacility.Checked Then
                modReports.RunInmateVisitsByFaciliyReport(Destination, _StartDate, _EndDate, bRunActiveOnly)
            End If

            If chkRemovedFacilityVisits.Checked Then
                modReports.RunRemovedInmateVisitsReportByFacility(Destination, _StartDate, _EndDate)
            End If
        Finally
            ' Runs on success, on an early exit after a failed check, and on an exception, so the
            ' wait form never stays open.
            wait.Close()
        End Try

    End Sub

    Public Sub Start()
        Me.dtStartDate.Value = CDate(Today.ToShortDateString)
        Me.dtEndDate.Value = CDate(Today.ToShortDateString)

        optInclude.CheckedIndex = 0

        LoadUserCombo()
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub


    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub LoadUserCombo()
        Try
            If _ShowAllUsers Then
                ' Managers see users from every facility. Other users see only those with their
                ' own default facility; 0 is passed where no id is needed.
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
                    _UserList.DBFind(UserList.DBFindEnum.AllUsers, 0)
                Else
                    _UserList.DBFind(UserList.DBFindEnum.ByDefaultFacilityID, GlobalSettings.CurrentUser.DefaultFacilityID)
                End If
            Else
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
                    _UserList.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
                Else
                    _UserList.DBFind(UserList.DBFindEnum.ActiveByDefaultFacilityID, GlobalSettings.CurrentUser.DefaultFacilityID)
                End If
            End If

            ' Sorting by UserName here makes the combo list alphabetical. The filter is removed
            ' once the combo has been filled.
            _UserList.ActivateFilter("", "UserName ASC", DataViewRowState.CurrentRows)

            Dim item As ValueListItem
            Dim usr As User
            Me.cmbUsers.Items.Clear()
            For Each usr In _UserList
                item = New ValueListItem
                item.DisplayText = usr.UserName
                item.DataValue = usr
                cmbUsers.Items.Add(item)
            Next

            _UserList.DeactivateFilter()
        Catch ex As Exception
            ' If loading fails partway through, the combo keeps whatever items were added before
            ' the error.
            GenericTryAgainError("LOAD ERROR", ex)
        End Try
    End Sub

    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUserSearch.Click
        _ShowAllUsers = True
        LoadUserCombo()
        MsgBox("All active and inactive users now shown.", MsgBoxStyle.Information)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' CType throws an InvalidCastException if the parent form is not a Form1.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub lblAllDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAllDates.Click
        ' The label works as a toggle. "All Dates" moves the start date back to 1/1/1900, and
        ' "Today" moves it back to today. The end date is never changed here.
        If lblAllDates.Text = "All Dates" Then
            dtStartDate.Value = New Date(1900, 1, 1)
            lblAllDates.Text = "Today"
        ElseIf lblAllDates.Text = "Today" Then
            dtStartDate.Value = CDate(Today.ToShortDateString)
            lblAllDates.Text = "All Dates"
        End If
    End Sub

    Private Sub cmbUsers_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUsers.ValueChanged

    End Sub

    Private Sub picInmateSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInmateSearch.Click
        Me.UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' Uncommitted selections are ignored, so any earlier inmate stays selected.
        If Committed Then
            _SelectedInmate = Entity
            Me.txtSelectedInmate.Text = _SelectedInmate.DisplayNameID
            Me.UcAccountFind1.Focus()
        End If
    End Sub

    Private Sub UcVisitorFind2_AccountSelected(ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal Committed As Boolean) Handles UcVisitorFind2.AccountSelected
        If Committed Then
            _SelectedVisitor = Visitor
            ' The text box shows first and last name joined by a single space.
            Me.txtSelectedVisitor.Text = _SelectedVisitor.FirstName & " " & _SelectedVisitor.LastName
            Me.UcVisitorFind2.Focus()
        End If
    End Sub
End Class
