' A user control where staff pick a resident account, view that resident's job assignments in a
' grid, and add or edit assignments through a dialog. Picking an account sets _Inmate and calls
' LoadJobs. LoadJobs reloads pay grades, jobs and assignments, sorts the assignments and rebinds
' the grid, and InitializeRow then fills in display names from the cached lists. The
' new-assignment button, the double-click edit and the filter toggle all end by calling LoadJobs,
' so the grid is re-queried after each action. Until an account is picked, _Inmate is the blank
' FinancialEntity created with the control.
Option Explicit On

Imports libLockdown

Public Class ucResidentJobEdit

    Private _Inmate As New FinancialEntity
    Private _JobAssignments As New JobAssignmentsList
    Private _PayGrades As New JobPayGradesList
    Private _Jobs As New ResidentWorkerJobList

    ''' <summary>
    ''' Current filter mode. lblJobShowAll_Click cycles through the modes by adding one, so the
    ''' enum's member order sets the cycle order.
    ''' </summary>
    Private _ShowJobAssignments As ShowJobAssignments = ShowJobAssignments.ActiveMyFacility

    Private Enum ShowJobAssignments
        ActiveMyFacility
        ActiveInactiveMyFacility
        All
    End Enum

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub Start()

        UcAccountFind1.Focus()

    End Sub

    Private Sub UcInmateFindDropdown1_InmateSelected(ByVal Inmate As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected

        ' Inactive accounts are refused only when the user option is on and the account is in the
        ' Resident group. The find box is then cleared so no inactive selection stays behind.
        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Inmate.IsActive = False AndAlso Inmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            MsgBox("The resident " & Inmate.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        Else

            ' The working resident is taken from the find control's selected item, and every later
            ' load and edit uses it.
            _Inmate = UcAccountFind1.SelectedItem.DataValue
            LoadJobs()

        End If

    End Sub

    Private Sub UcAccountFind1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcAccountFind1.Enter
        UcAccountFind1.SelectAll()
    End Sub


    Public Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub


    Private Sub DisplayJobAssignmentGrid()

        ' Clearing the selection before rebinding keeps a double-click from acting on a row that
        ' belonged to the old data.
        gridJobs.Selected.Rows.Clear()
        gridJobs.Update()

        gridJobs.BeginUpdate()
        gridJobs.DataSource = _JobAssignments
        gridJobs.DataBind()
        gridJobs.EndUpdate()

    End Sub

    Private Sub gridJobs_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridJobs.InitializeRow

        If _Jobs IsNot Nothing Then
            ' Only active jobs are in _Jobs. A row whose job is not found keeps whatever JobName
            ' it already had.
            Dim Job As ResidentWorkerJob = _Jobs.Find(e.Row.Cells("JobID").Value)
            If Job IsNot Nothing Then
                e.Row.Cells("JobName").Value = Job.Name
            End If
        End If

        Dim PayGrade As JobPayGrade = _PayGrades.Find(e.Row.Cells("JobPayGradeID").Value)
        If PayGrade IsNot Nothing Then
            e.Row.Cells("PayGrade").Value = PayGrade.Name
        End If
        ' Rows flagged as user-deleted are drawn in red and all others in black, so reused row
        ' appearances never keep the wrong colour.
        If e.Row.Cells("IsUserDeleted").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        Else
            e.Row.CellAppearance.ForeColor = Color.Black
        End If

        ' The termination date is shown only for inactive assignments.
        If e.Row.Cells("IsActive").Value = True Then
            e.Row.Cells("DateTerminated").Hidden = True
        Else
            e.Row.Cells("DateTerminated").Hidden = False
        End If

    End Sub

    Private Sub gridJobs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridJobs.DoubleClick

        If gridJobs.Selected.Rows.Count > 0 Then
            Dim JobAssignment As New JobAssignmentsList
            ' The assignment is re-read from the database by its ID, so the dialog edits a current
            ' copy rather than the grid row.
            JobAssignment.DBFind(True, JobAssignmentsList.DBFindEnum.ByID, gridJobs.Selected.Rows(0).Cells("JobAssignmentID").Value, 0)
            If JobAssignment.Count > 0 Then

                Dim Edit As New frmJobAssignmentEdit
                Edit.Resident = _Inmate
                Edit.Assignment = JobAssignment(0)
                Edit.ShowDialog()
                Edit.Dispose()

                ' The grid reloads after the dialog closes, whether or not anything was saved.
                LoadJobs()

            Else
                MessageBox.Show("Could not find the job assignment.", "Lockdown")
            End If
        End If

    End Sub

    Private Sub LoadJobs()

        _PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.AllActive, 0)
        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllActiveByFacility, 0, 0)
        ' A fresh list is made on each load, so rows from a previous filter mode cannot remain.
        _JobAssignments = New JobAssignmentsList

        Select Case _ShowJobAssignments
            Case ShowJobAssignments.ActiveMyFacility
                _JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByFacilityID, _Inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            Case ShowJobAssignments.ActiveInactiveMyFacility
                _JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, _Inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            Case ShowJobAssignments.All
                _JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.All, _Inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
        End Select

        ' Sort order: active assignments first, then the most recent termination, then the most
        ' recent assignment date.
        _JobAssignments.ActivateFilter("", "IsActive DESC, DateTerminated DESC, DateAssigned DESC", DataViewRowState.CurrentRows)

        DisplayJobAssignmentGrid()

    End Sub

    Private Sub cmdNewJobAssignment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewJobAssignment.Click

        Dim Edit As New frmJobAssignmentEdit
        Edit.Resident = _Inmate
        ' A blank JobAssignment tells the dialog to create a new record.
        Edit.Assignment = New JobAssignment
        Edit.ShowDialog()
        Edit.Dispose()

        LoadJobs()

    End Sub


    Private Sub lblJobShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblJobShowAll.Click

        ' Increment and wrap: from ActiveMyFacility (0) to 1 to All (2), and the next click
        ' exceeds All and resets to 0.
        _ShowJobAssignments += 1
        If _ShowJobAssignments > ShowJobAssignments.All Then
            _ShowJobAssignments = ShowJobAssignments.ActiveMyFacility
        End If

        Select Case _ShowJobAssignments
            Case ShowJobAssignments.ActiveMyFacility
                lblJobShowAll.Text = "Showing Current"
            Case ShowJobAssignments.ActiveInactiveMyFacility
                lblJobShowAll.Text = "Showing Current+Old"
            Case ShowJobAssignments.All
                lblJobShowAll.Text = "Showing All+Deletes"
        End Select

        LoadJobs()

    End Sub

End Class
