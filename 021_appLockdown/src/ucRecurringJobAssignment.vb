' A user control for viewing and editing the recurring job assignments of the current facility.
' Start loads assignments, pay grades and jobs into lists, then fills the grid and the jobs combo.
' Each grid row gets its resident name, pay grade text, daily pay and job name looked up after
' binding. A PayGrade cell's dropdown is narrowed to its row's job while editing and reset when
' the cell is left, and the picked grade's ID goes into JobPayGradeID. Save writes those IDs back,
' Enter in the jobs combo adds an assignment, and Remove terminates the selected ones.
Imports libLockdown
Imports clDatabase

Public Class ucRecurringJobAssignment
    Public _Jobs As New ResidentWorkerJobList
    ''' <summary>
    ''' _Job, _PayGrade and _Resident hold whatever the last lookup or loop touched. DisplayGrid,
    ''' PayGradeList and DisplayJobs all reuse them as loop or scratch variables, so their values
    ''' don't last between calls.
    ''' </summary>
    Public _Job As ResidentWorkerJob
    Public _JobAssignmentDisplay As New JobAssignmentsList
    Public _BlankDisplay As New JobAssignmentsList
    Public _JobAssignment As JobAssignment
    Public _PayGrades As New JobPayGradesList
    Public _PayGrade As JobPayGrade
    Public _Residents As New FinancialEntityList
    Public _Resident As FinancialEntity

    ''' <summary>
    ''' Must run first, since it loads the lists that DisplayGrid, PayGradeList and DisplayJobs
    ''' read. Without PayrollJobEdit, the editing controls are disabled and the grid is left for
    ''' viewing.
    ''' </summary>
    Public Sub Start()
        _JobAssignmentDisplay.DBFind(True, JobAssignmentsList.DBFindEnum.dbfind_RecurringByFacilityID, 0, Globals.GlobalSettings.CurrentFacility.FacilityID)
        _PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)

        DisplayGrid()
        DisplayJobs()
        UcAccountFind1.Select()
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
            cmdSave.Enabled = False
            cmdRemove.Enabled = False
            UcAccountFind1.Enabled = False
            cmbJobs.Enabled = False
        End If
    End Sub

    Public Sub DisplayGrid()

        gridAssignments.Selected.Rows.Clear()
        gridAssignments.Update()
        gridAssignments.BeginUpdate()
        gridAssignments.DataSource = _JobAssignmentDisplay
        gridAssignments.DataBind()
        gridAssignments.EndUpdate()
        ' Resident, PayGrade, TotalPay and JobName are filled row by row after binding. The
        ' resident costs one database query per row, while the pay grade and job are found in the
        ' lists already loaded.
        For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In gridAssignments.Rows
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, r.Cells("EntityID").Value)
            If _Residents.Count > 0 Then
                _Resident = _Residents(0)
                r.Cells("Resident").Value = _Resident.Name
            End If
            _PayGrade = _PayGrades.Find(r.Cells("JobPayGradeID").Value)
            If _PayGrade IsNot Nothing Then
                Dim vl As Infragistics.Win.ValueListItem = FindPayGrade(r.Cells("JobPayGradeID").Value)
                r.Cells("PayGrade").Value = vl.DisplayText
                ' TotalPay shows the grade's daily rate, formatted as money.
                r.Cells("TotalPay").Value = modGeneral.MoneyFormat(_PayGrade.PayRateDaily)
            End If
            _Job = _Jobs.Find(r.Cells("JobID").Value)
            If _Job IsNot Nothing Then
                r.Cells("JobName").Value = _Job.Name
            End If
        Next
    End Sub

    ''' <summary>
    ''' Scans the PayGrade column's list in order and returns the first item whose DataValue equals
    ''' the ID, or Nothing if none matches.
    ''' </summary>
    Public Function FindPayGrade(ByVal PayGradeID As Integer) As Infragistics.Win.ValueListItem
        Dim vl As Infragistics.Win.ValueList = gridAssignments.DisplayLayout.Bands(0).Columns("PayGrade").ValueList
        For Each item As Infragistics.Win.ValueListItem In vl.ValueListItems
            If item.DataValue = PayGradeID Then
                Return item
            End If
        Next
        Return Nothing
    End Function

    Public Sub GridAssignments_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridAssignments.InitializeLayout
        gridAssignments.DisplayLayout.Bands(0).Columns("PayGrade").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        ' JobID 0 skips the filter in PayGradeList, so the column-level list holds every pay grade
        ' and FindPayGrade can resolve any grade ID.
        gridAssignments.DisplayLayout.Bands(0).Columns("PAyGrade").ValueList = PayGradeList(0)
        gridAssignments.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
    End Sub

    ''' <summary>
    ''' Just before a PayGrade cell enters edit mode, it gets its own list holding only the grades
    ''' for that row's JobID.
    ''' </summary>
    Public Sub gridAssignments_DropDownClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles gridAssignments.BeforeEnterEditMode
        If gridAssignments.ActiveCell.Row.Cells("PayGrade").IsActiveCell Then
            gridAssignments.ActiveCell.Row.Cells("PayGrade").ValueList = PayGradeList(gridAssignments.ActiveCell.Row.Cells("JobID").Value)
        End If
    End Sub

    Public Sub gridAssignments_DropDownItemSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridAssignments.CellListSelect
        Dim vl As Infragistics.Win.ValueList = e.Cell.ValueListResolved
        ' The selected item's DataValue is a PayGradeID, and copying it into JobPayGradeID is what
        ' cmdSave later persists.
        e.Cell.Row.Cells("JobPayGradeID").Value = vl.ValueListItems(vl.SelectedItemIndex).DataValue
    End Sub

    Public Sub gridAssignments_AfterClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles gridAssignments.BeforeCellDeactivate
        If gridAssignments.ActiveCell.Row.Cells("PayGrade").IsActiveCell Then
            ' Leaving the cell drops the per-row list, so the cell falls back to the column's full
            ' list.
            gridAssignments.ActiveCell.Row.Cells("PayGrade").ValueList = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A JobID of 0 or less lists every grade, while for example JobID 5 lists only grades with
    ''' JobID=5, shown as "GradeLevel: Name". The filter is removed afterwards so later readers of
    ''' _PayGrades see the full list.
    ''' </summary>
    Public Function PayGradeList(ByVal JobID As Integer) As Infragistics.Win.ValueList
        Dim vl As New Infragistics.Win.ValueList
        If JobID > 0 Then
            _PayGrades.ActivateFilter("JobID=" & JobID.ToString, "", DataViewRowState.CurrentRows)
        End If
        For Each _PayGrade In _PayGrades
            Dim item As New Infragistics.Win.ValueListItem
            item.DisplayText = _PayGrade.GradeLevel & ": " & _PayGrade.Name
            item.DataValue = _PayGrade.PayGradeID
            vl.ValueListItems.Add(item)
        Next
        _PayGrades.DeactivateFilter()
        Return vl
    End Function

    ''' <summary>
    ''' Only active jobs are added, and each item's DataValue is the job ID that a new assignment
    ''' takes as its JobID.
    ''' </summary>
    Public Sub DisplayJobs()
        For Each _Job In _Jobs
            If _Job.IsActive Then
                Dim item As New Infragistics.Win.ValueListItem
                item.DataValue = _Job.ResidentWorkerJobID
                item.DisplayText = _Job.Name
                cmbJobs.Items.Add(item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only JobPayGradeID is written back. Rows whose JobAssignmentID isn't found in the display
    ''' list are skipped.
    ''' </summary>
    Public Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridAssignments.Rows
            _JobAssignment = _JobAssignmentDisplay.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, row.Cells("JobAssignmentID").Value)
            If _JobAssignment IsNot Nothing Then
                _JobAssignment.JobPayGradeID = row.Cells("JobPayGradeID").Value
                _JobAssignment.DBUpdate(Nothing)
            End If
        Next
    End Sub

    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Public Sub cmbJobs_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbJobs.KeyPress
        ' Character 13 is Enter. The key is marked handled whether or not a resident and a job are
        ' both chosen, and focus returns to the account finder.
        If Asc(e.KeyChar) = 13 Then
            If UcAccountFind1.SelectedItem IsNot Nothing AndAlso cmbJobs.SelectedItem IsNot Nothing Then
                Dim assignment As JobAssignment = _JobAssignmentDisplay.NewJobAssignment()
                assignment.JobID = cmbJobs.SelectedItem.DataValue
                assignment.EntityID = CType(UcAccountFind1.SelectedItem.DataValue, FinancialEntity).EntityID
                assignment.DateAssigned = Date.Now
                ' Sorting by GradeLevel ascending makes the default the job's lowest grade, so
                ' grades at levels 1, 2 and 3 give level 1. If the job has no grades,
                ' JobPayGradeID stays unset.
                _PayGrades.ActivateFilter("JobID = " & cmbJobs.SelectedItem.DataValue, "GradeLevel ASC", DataViewRowState.CurrentRows)
                If _PayGrades.Count > 0 Then
                    assignment.JobPayGradeID = _PayGrades(0).PayGradeID
                End If
                _PayGrades.DeactivateFilter()
                e.Handled = True
                DisplayGrid()
            Else
                e.Handled = True
            End If
            UcAccountFind1.Select()
        End If
    End Sub

    Public Sub cmdRemove_click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' The selected rows are copied to a list first, because each deleted row would otherwise
        ' change the collection being looped over. Each assignment is terminated and saved before
        ' its row is deleted without a prompt.
        For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In gridAssignments.Selected.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().ToList()
            Dim assignment As JobAssignment = _JobAssignmentDisplay.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, r.Cells("JobAssignmentID").Value)
            If assignment IsNot Nothing Then
                assignment.Terminate()
                assignment.DBUpdate(Nothing)
                r.Delete(False)
            End If
        Next
        ' Rebinding refills the display-only columns for the rows that remain.
        DisplayGrid()
    End Sub

    Private Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub
End Class
