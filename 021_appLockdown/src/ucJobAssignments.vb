' Shows the residents with an active assignment to a job picked at the current facility, and turns
' edits of that list into new or ended assignments. Start fills the job combo, and picking a job
' reloads the list. The account finder adds residents, and Save and Remove write the changes. Two
' hashtables keyed by Integer EntityID carry the state: _ResidentsHash holds what is listed and
' _AssignmentsHash what is already saved. Residents in the first but not the second are what Save
' writes.
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Imports libDebitCards
Imports Infragistics.Win

''' <summary>
''' Resident Payroll › Job Assignment: the residents holding an active assignment to the job chosen
''' at this facility. A resident found is added to the list, Save assigns the added residents to
''' the job at its lowest active pay grade, Remove ends the selected resident's assignment.
''' </summary>
Public Class ucJobAssignments
    ''' <summary>
    ''' Separate from the designer's ResidentsList, which is what gridResidents binds to.
    ''' </summary>
    Dim _DisplayResidents As libLockdown.FinancialEntityList
    ''' <summary>
    ''' Stays Nothing until a job is picked; Save and the account finder check it before doing
    ''' anything.
    ''' </summary>
    Dim _CurrentJob As libLockdown.ResidentWorkerJob
    ''' <summary>The residents listed, by EntityID.</summary>
    Private _ResidentsHash As New System.Collections.Hashtable()
    ''' <summary>The saved active assignments of the listed residents to the job, by EntityID.</summary>
    Private _AssignmentsHash As New System.Collections.Hashtable()

    Public Sub Start()
        Dim Jobs As New ResidentWorkerJobList
        Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllActiveByFacility, GlobalSettings.CurrentFacility.FacilityID, 0)
        ' Sorts the jobs by name so the combo lists them alphabetically.
        Jobs.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each Job As ResidentWorkerJob In Jobs
            cmbJobs.Items.Add(Job, Job.Name)
        Next
        UcAccountFind1.AutoSelectNextControl = False
        ' Without PayrollJobEdit the user can still list and add residents but cannot write
        ' anything.
        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
            cmdSave.Enabled = False
            cmdDelete.Enabled = False
        End If
        cmbJobs.Focus()
    End Sub

    Private Sub cmbJobs_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbJobs.SelectionChanged
        If cmbJobs.SelectedItem Is Nothing Then Exit Sub
        _CurrentJob = CType(cmbJobs.SelectedItem.DataValue, ResidentWorkerJob)
        Dim Assignments As New JobAssignmentsList
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByJobID, _CurrentJob.ResidentWorkerJobID, 0)
        ' All three collections are cleared together so that residents added for the previous job
        ' are not saved against this one.
        _AssignmentsHash.Clear()
        _ResidentsHash.Clear()
        ResidentsList.Clear()
        For Each Assignment As JobAssignment In Assignments
            ' Assignments come back for every facility, so ones from other facilities are dropped
            ' here and their residents are skipped at the next loop.
            If Assignment.FacilityID = GlobalSettings.CurrentFacility.FacilityID Then _AssignmentsHash(Assignment.EntityID) = Assignment
        Next
        _DisplayResidents = New FinancialEntityList
        _DisplayResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Assignments.BuildEntityIDListString, 0, 0)
        For Each Resident As FinancialEntity In _DisplayResidents
            ' Keys go through CInt because a Hashtable treats boxed values of different numeric
            ' types as different keys.
            If _AssignmentsHash.Contains(CInt(Resident.EntityID)) Then AddResident(Resident)
        Next
        BindResidentGrid()
        UcAccountFind1.Focus()
    End Sub

    Private Sub AddResident(ByVal Resident As FinancialEntity)
        ' A resident found twice is listed once.
        If _ResidentsHash.Contains(CInt(Resident.EntityID)) Then Exit Sub
        _ResidentsHash.Add(CInt(Resident.EntityID), Resident)
        ResidentsList.AddRow(Resident.DataRow)
    End Sub

    Private Sub BindResidentGrid()
        gridResidents.Visible = True
        ' The grid is rebound to the whole list after every change, and BeginUpdate/EndUpdate stop
        ' it redrawing part way.
        gridResidents.BeginUpdate()
        gridResidents.DataSource = ResidentsList
        gridResidents.DataBind()
        gridResidents.EndUpdate()
    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' Only committed selections add a resident.
        If Not Committed Then Exit Sub
        If _CurrentJob Is Nothing Then
            MsgBox("Pick a job first.", MsgBoxStyle.Exclamation)
        Else
            AddResident(Entity)
            BindResidentGrid()
        End If
        UcAccountFind1.Clear()
        UcAccountFind1.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If _CurrentJob Is Nothing Then Exit Sub
        Dim Grades As New JobPayGradesList
        Dim Grade As JobPayGrade = Nothing
        Grades.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, _CurrentJob.ResidentWorkerJobID)
        Grades.ActivateFilter("", "GradeLevel ASC", DataViewRowState.CurrentRows)
        ' For example, active grades at levels 3, 1 and 2 sort to 1, 2, 3, so level 1 is used.
        ' With no active grade, Grade stays Nothing and is passed on as is.
        If Grades.Count > 0 Then Grade = Grades(0)
        Try
            For Each Resident As FinancialEntity In _ResidentsHash.Values
                ' Residents already saved are skipped, so pressing Save twice creates no
                ' duplicates.
                If Not _AssignmentsHash.Contains(CInt(Resident.EntityID)) Then
                    Dim Assignment As JobAssignment = Resident.CreateJobAssignment(_CurrentJob, Grade, GlobalSettings.CurrentFacility.FacilityID)
                    Assignment.DBNew(Nothing)
                    ' Each assignment is recorded as soon as it is written. If a later one throws,
                    ' the loop stops, and the next Save only retries the rest.
                    _AssignmentsHash.Add(CInt(Resident.EntityID), Assignment)
                End If
            Next
        Catch ex As Exception
            MsgBox("There was a problem saving the job assignments." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If gridResidents.Selected.Rows.Count = 0 Then
            MsgBox("Select a resident to remove.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only the first selected row is acted on.
        Dim EntityID As Integer = CInt(gridResidents.Selected.Rows(0).Cells("EntityID").Value)
        ' A resident added but not yet saved just leaves the list, with no database change.
        If _AssignmentsHash.Contains(EntityID) Then
            Dim Assignment As JobAssignment = CType(_AssignmentsHash(EntityID), JobAssignment)
            ' The assignment is ended and updated, not deleted.
            Assignment.Terminate()
            Assignment.DBUpdate(Nothing)
            _AssignmentsHash.Remove(EntityID)
        End If
        _ResidentsHash.Remove(EntityID)
        ResidentsList.RemoveRow(ResidentsList.Find(EntityID).DataRow)
        BindResidentGrid()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Relies on the parent form being Form1 and closes through its display stack.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

End Class
