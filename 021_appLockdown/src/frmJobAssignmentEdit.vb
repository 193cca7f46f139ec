' A modal dialog for viewing and editing one resident's job assignment. Setting Assignment fills
' the whole form: it loads the facility's jobs into the job combo, which in turn fills the pay
' grade combo, and shows who assigned, terminated or deleted the record. It then hides or locks
' controls according to active state, existing payroll, facility and the current user's
' PayrollJobEdit permission. Save writes the controls back to the held assignment and runs a chain
' of checks, each of which stops with a message box; if all pass, it inserts or updates the record
' and closes with OK. Terminate, delete and promote act on the same held assignment.
Imports libLockdown
Imports clDatabase
Imports System.Data.SqlClient
Imports System.Exception
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Public Class frmJobAssignmentEdit

    Private _Resident As FinancialEntity
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
            ' Reads DisplayNameID straight away, so the value must not be Nothing.
            lblResident.Text = _Resident.DisplayNameID
        End Set
    End Property

    Private _Assignment As JobAssignment
    Public Property Assignment() As JobAssignment
        Get
            Return _Assignment
        End Get
        Set(ByVal value As JobAssignment)
            ' All loading happens in this setter, and LoadJobs and the visibility rules below read
            ' _Assignment. The job list fields are created with the form, so they exist before
            ' this runs.
            _Assignment = value

            'Initialize jobs list and select
            _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllByFacility, Globals.GlobalSettings.CurrentFacility.FacilityID, 0)

            'Temporary code until all jobs are terminated by the deactivation script
            Dim blnFound As Boolean = False
            Dim worker As ResidentWorkerJob
            For Each worker In _Jobs
                If worker.ResidentWorkerJobID = _Assignment.JobID Then blnFound = True
            Next

            ' The facility query may not return the assignment's own job. In that case a second
            ' lookup by the assignment's JobID is made, so the combo can still show and select it.
            If Not blnFound Then _Jobs.DBFind(False, ResidentWorkerJobList.DBFindEnum.ByJobID, _Assignment.JobID, 0)

            LoadJobs()

            Dim Facility As Facility
            For Each Facility In Globals.GlobalSettings.Facilities
                ' If this property is set before the form is shown, the Load handler later
                ' replaces this text with the current facility's name, or hides the label when
                ' there is only one facility.
                If Facility.FacilityID = _Assignment.FacilityID Then lblFacilityName.Text = Facility.Name
            Next

            ' 1/1/1900, or the 12/30/1899 a new JobAssignment starts with, marks an unset
            ' assignment date, so an unsaved assignment defaults to today.
            If _Assignment.DateAssigned <= "1/1/1900" Then
                dtDateAssigned.Value = Date.Today.ToShortDateString
            Else
                dtDateAssigned.Value = _Assignment.DateAssigned
            End If
            dtDateTerminated.Value = _Assignment.DateTerminated

            ' The same UserList is reused for the assign, terminate and delete lookups. A user ID
            ' of zero or less, or one that finds no user, shows None.
            Dim Users As New UserList
            Dim User As User
            If _Assignment.AssignUserID > 0 Then
                Users.DBFind(UserList.DBFindEnum.ByUserID, _Assignment.AssignUserID)
                If Users.Count > 0 Then
                    User = Users.Item(0)
                    lblAssignUser.Text = User.DisplayName
                Else
                    lblAssignUser.Text = "None"
                End If
            Else
                lblAssignUser.Text = "None"
            End If
            If _Assignment.TerminateUserID > 0 Then
                Users.DBFind(UserList.DBFindEnum.ByUserID, _Assignment.TerminateUserID)
                If Users.Count > 0 Then
                    User = Users.Item(0)
                    lblTerminateUser.Text = User.DisplayName
                Else
                    lblTerminateUser.Text = "None"
                End If
            Else
                lblTerminateUser.Text = "None"
            End If

            ' A deleted assignment loses Save and Delete. When the deleting user is not found,
            ' only the deletion date is shown.
            If _Assignment.IsUserDeleted = True Then
                cmdSave.Visible = False
                lblDelete.Visible = False
                lblDeleteUser.Visible = True
                Users.DBFind(UserList.DBFindEnum.ByUserID, _Assignment.DeleteUserID)
                If Users.Count > 0 Then
                    User = Users.Item(0)
                    lblDeleteUser.Text = "Deleted by " & User.DisplayName & " on " & _Assignment.DateDeleted.ToShortDateString
                Else
                    lblDeleteUser.Text = "Deleted on " & _Assignment.DateDeleted.ToShortDateString
                End If
            End If

            Me.txtComment.Text = _Assignment.Comment
            ' Active assignments hide the termination fields. Inactive ones hide Terminate and
            ' Promote, since there is nothing left to end.
            If _Assignment.IsActive Then
                Me.dtDateTerminated.Visible = False
                Me.lblDateTerminatedLBL.Visible = False
                Me.lblTerminateUser.Visible = False
                Me.lblTerminateUserLBL.Visible = False
            Else
                Me.cmdTerminate.Visible = False
                Me.lblPromote.Visible = False
            End If

            ' Payrolls and details are loaded into the form's fields; Save later uses
            ' _PayrollDetails for its payroll checks. Once any payroll exists, the job and pay
            ' grade are locked and delete is hidden.
            If _Assignment.IsNew = False Then
                _Assignment.LoadPayrollsAndDetails(_Payrolls, _PayrollDetails)

                If _Payrolls.Count > 0 Then
                    Me.cmbJob.Enabled = False
                    Me.cmbPayGrade.Enabled = False
                    Me.lblDelete.Visible = False
                End If
            Else
                Me.lblPromote.Visible = False
            End If

            ' Runs last so it overrides every visibility choice above. An assignment from another
            ' facility, or a user without PayrollJobEdit, gets a read-only form.
            If _Assignment.FacilityID <> Globals.GlobalSettings.CurrentFacility.FacilityID Or Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
                Me.cmdSave.Visible = False
                Me.cmdTerminate.Visible = False
                Me.lblDelete.Visible = False
                Me.lblPromote.Visible = False
            End If
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _PayGrades As New JobPayGradesList
    Private _Jobs As New ResidentWorkerJobList
    Private _Payrolls As New TransactionList
    Private _PayrollDetails As New TransactionDetailList

    ''' <summary>
    ''' Writes the selected job's ID into _Assignment.JobID at once, before any save. Save's
    ''' IsFieldModified("JobID") check therefore depends on this. Does nothing when no job is
    ''' selected.
    ''' </summary>
    Private Sub LoadPayGrades()
        'Find my pay grade list
        Dim i As Integer = 0
        Dim item As Infragistics.Win.ValueListItem
        Dim Grade As JobPayGrade

        If cmbJob.SelectedIndex >= 0 Then
            _Assignment.JobID = CType(cmbJob.SelectedItem.DataValue, ResidentWorkerJob).ResidentWorkerJobID
            _PayGrades = New JobPayGradesList
            _PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, _Assignment.JobID)
            ' Sorts by GradeLevel. For example, with levels 1, 2 and 3, where the assignment's
            ' JobPayGradeID matches level 2, the loop below selects index 1. If no grade matches,
            ' nothing is selected and Save will ask for one.
            _PayGrades.ActivateFilter("", "GradeLevel ASC", DataViewRowState.CurrentRows)

            cmbPayGrade.Items.Clear()
            For Each Grade In _PayGrades
                item = New Infragistics.Win.ValueListItem
                item.DataValue = Grade
                item.DisplayText = Grade.Name
                cmbPayGrade.Items.Add(item)

                If Grade.PayGradeID = _Assignment.JobPayGradeID Then
                    cmbPayGrade.SelectedIndex = i
                End If
                i += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Lists jobs sorted by name. It adds every active job, plus the assignment's current job even
    ''' if that job is inactive, so existing records still show their job. It then loads the pay
    ''' grades for whichever job was selected.
    ''' </summary>
    Private Sub LoadJobs()

        _Jobs.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        Dim item As Infragistics.Win.ValueListItem
        Dim Job As ResidentWorkerJob
        Dim Index As Integer

        For Each Job In _Jobs
            item = New Infragistics.Win.ValueListItem
            item.DataValue = Job
            item.DisplayText = Job.Name

            If Job.ResidentWorkerJobID = _Assignment.JobID OrElse Job.IsActive Then
                ' Index holds the position returned by Add, so the selection below points at the
                ' matching job's combo entry, not at its position in _Jobs.
                Index = Me.cmbJob.Items.Add(item)
            End If

            If Job.ResidentWorkerJobID = _Assignment.JobID Then

                cmbJob.SelectedIndex = Index
            End If
        Next
        LoadPayGrades()
    End Sub

    ''' <summary>
    ''' Dates are copied to the assignment before any check, so fields written before a failed check
    ''' stay changed on the object. Each failed check exits and leaves the form open.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Grade As JobPayGrade

        _Assignment.DateAssigned = CType(Me.dtDateAssigned.Value, Date)
        _Assignment.DateTerminated = CType(Me.dtDateTerminated.Value, Date)

        If cmbPayGrade.SelectedIndex >= 0 Then
            ' Grade is always set past this point, because the Else branch exits; the per-grade
            ' cap below relies on that.
            Grade = CType(Me.cmbPayGrade.SelectedItem.DataValue, JobPayGrade)
            _Assignment.JobPayGradeID = Grade.PayGradeID
        Else
            MsgBox("A Pay Grade must be selected.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cmbJob.SelectedIndex >= 0 Then
            'Check if job to be assigned is already active
            Dim ActiveAssignments As New JobAssignmentsList
            ActiveAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, Resident.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            ActiveAssignments.ActivateFilter("IsDeleted = 0")

            Dim CheckJobAssignment As JobAssignment
            'Do this if new assignment
            For Each CheckJobAssignment In ActiveAssignments
                If (CheckJobAssignment.JobPayGradeID = CType(Me.cmbPayGrade.SelectedItem.DataValue, JobPayGrade).PayGradeID) Then
                    If _Assignment.IsNew Then
                        If _Assignment.CanCreateAssignment(CheckJobAssignment) = False Then
                            MsgBox("A resident cannot be assigned the same job more than once. This conflicts with job assignment #" & CheckJobAssignment.JobAssignmentID, MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                    End If
                End If
            Next

            ' Refilters the same list to active, non-deleted assignments for the job count limit.
            ' A MaxJobsPerInmate of 0 means no limit. The limit is enforced only while the
            ' termination date still equals DefaultDate. For example, with a max of 2 and 2 active
            ' jobs, saving an unterminated assignment is refused.
            ActiveAssignments.ActivateFilter("IsDeleted = 0 AND IsActive = 1")

            If Not ActiveAssignments.Count < Globals.GlobalSettings.UserOptions.MaxJobsPerInmate Then
                If Globals.GlobalSettings.UserOptions.MaxJobsPerInmate <> 0 Then
                    If _Assignment.DateTerminated = DefaultDate Then  'Dont perform check if deleting assignment
                        MsgBox("The inmate already has the maximum number of jobs that they are allowed to have.  You must remove an existing job before you can add more.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                End If
            End If
            _Assignment.JobID = CType(cmbJob.SelectedItem.DataValue, ResidentWorkerJob).ResidentWorkerJobID
        Else
            MsgBox("A Job must be selected.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Make sure that this assignment would not exceed the max amount of assignments for each pay grade.
        If Grade.MaxAssignments > 0 AndAlso _Assignment.DateTerminated = DefaultDate Then
            Dim TerminationRecords As New JobAssignmentsList
            TerminationRecords.DBFind(True, JobAssignmentsList.DBFindEnum.ByJobPaygradeID, Grade.PayGradeID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            If TerminationRecords.Count >= Grade.MaxAssignments Then
                MsgBox("The maximum number of inmates have already been added for this pay grade. Please clear at least one of them to continue.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' Fills in the facility and the entity only when they are unset, so an existing record
        ' keeps its own values.
        If _Assignment.FacilityID = Nothing Then _Assignment.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID

        If _Assignment.EntityID = Nothing Then
            _Assignment.EntityID = CInt(_Resident.EntityID)
        End If

        _Assignment.Comment = Me.txtComment.Text.Trim

        ' Records the current user as the assigner whenever the assignment date, job or pay grade
        ' changed, and as the terminator when the termination date changed.
        If _Assignment.IsFieldModified("DateAssigned") Or _Assignment.IsFieldModified("JobID") Or _Assignment.IsFieldModified("JobPayGradeID") Then
            _Assignment.DateAssigned = CType(dtDateAssigned.Value, Date)
            _Assignment.AssignUserID = Globals.GlobalSettings.CurrentUser.UserID
        End If

        If _Assignment.IsFieldModified("DateTerminated") Then
            _Assignment.DateTerminated = CType(dtDateTerminated.Value, Date)
            _Assignment.TerminateUserID = Globals.GlobalSettings.CurrentUser.UserID
        End If

        ' Applies only when a termination date later than DefaultDate is set.
        If _Assignment.DateTerminated > DefaultDate And _Assignment.DateTerminated < _Assignment.DateAssigned Then
            MsgBox("The termination date cannot be before the assignment date.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'If changing assigned date after payroll do warning
        If _PayrollDetails.Count > 0 Then
            If _Assignment.IsFieldModified("DateAssigned") Then
                Dim Result As MsgBoxResult = MsgBox("Payroll has been paid for this job assignment.  " & _
                 "Changing the assignment date could cause it to differ from the days paid.  Any additional payroll or correction must be done manually." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)
                If Result <> MsgBoxResult.Yes Then Exit Sub
            End If
            If _Assignment.DateTerminated <> DefaultDate Then
                Dim PayrollDetail As TransactionDetail
                For Each PayrollDetail In _PayrollDetails
                    If PayrollDetail.PayPeriodEndDate > _Assignment.DateTerminated Then
                        MsgBox("The resident has already been paid for this assignment beyond the termination date.  Change the termination date or void the payroll if this really needs to be updated.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                Next
            End If
        End If

        ' New records are inserted and existing ones updated. DialogResult OK then tells a caller
        ' using ShowDialog that the save happened.
        If _Assignment.IsNew Then
            _Assignment.DBNew()
        Else
            _Assignment.DBUpdate()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmJobAssignmentEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'hide facility name unless there is more than one facility
        If Globals.GlobalSettings.Facilities.Count > 1 Then
            Me.lblFacilityName.Text = Globals.GlobalSettings.CurrentFacility.Name
        Else
            Me.lblFacilityName.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Reloads pay grades only when the user commits a new job, so the selection set in code by
    ''' LoadJobs does not trigger a second load here.
    ''' </summary>
    Private Sub cmbJob_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbJob.SelectionChangeCommitted
        LoadPayGrades()
    End Sub

    ''' <summary>
    ''' Only marks the assignment and shows today's date; nothing is stored until Save. Save then
    ''' copies this date into DateTerminated and records the terminating user.
    ''' </summary>
    Private Sub cmdTerminate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTerminate.Click
        Dim TerminateResult As MsgBoxResult

        TerminateResult = MsgBox("Confirm that you want to terminate this work assignment.  A new work assignment will need to be created to re-open it." & vbNewLine & vbNewLine & "Do you want to terminate this work assignment?", MsgBoxStyle.YesNoCancel)
        If TerminateResult = MsgBoxResult.Yes Then
            _Assignment.Terminate()
            Me.dtDateTerminated.Value = Date.Today.ToShortDateString
            Me.dtDateTerminated.Visible = True
            Me.lblDateTerminatedLBL.Visible = True
            Me.cmdTerminate.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Allowed only from the assignment's own facility. A new assignment has no stored row, so only
    ''' existing ones are updated. The form closes without setting DialogResult to OK.
    ''' </summary>
    Private Sub lblDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDelete.Click
        If _Assignment.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID Then
            Dim DeleteResult As MsgBoxResult

            DeleteResult = MsgBox("This will delete the job assignment.  After deletion, it cannot be edited again and will not show in reports." & _
             vbNewLine & vbNewLine & "Are you sure you want to delete?", MsgBoxStyle.YesNoCancel)
            If DeleteResult = MsgBoxResult.Yes Then
                _Assignment.DeleteJobAssignment()
                If _Assignment.IsNew Then
                    'nothing to save for a new assignment
                Else
                    _Assignment.DBUpdate()
                End If
                Me.Close()
            End If
        Else
            MsgBox("You are not logged in to the proper facility to delete this assignment.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private _frmPromote As frmJobAssignmentEditPromote
    ''' <summary>
    ''' Opens the promotion form modally. While it is open, its PromoteDemote event is routed to
    ''' PromotionHandler; the handler is removed and the form disposed afterwards. This form closes
    ''' only when the promotion form returns OK.
    ''' </summary>
    Private Sub lblPromote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPromote.Click
        Dim TerminateResult As MsgBoxResult

        TerminateResult = MsgBox("This will promote or demote the resident to the next paygrade." & _
         vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)

        If TerminateResult = MsgBoxResult.Yes Then

            'Create the form but don't show it yet
            _frmPromote = New frmJobAssignmentEditPromote
            _frmPromote.Resident = _Resident
            _frmPromote.JobAssignment = _Assignment

            'Handle the promotion or demotion chosen on the form
            AddHandler _frmPromote.PromoteDemote, AddressOf PromotionHandler

            'Show as modal.  Method will pause here until it closes.
            Dim result As Windows.Forms.DialogResult
            result = _frmPromote.ShowDialog()
            RemoveHandler _frmPromote.PromoteDemote, AddressOf PromotionHandler
            _frmPromote.Dispose()

            If result = Windows.Forms.DialogResult.OK Then
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Forwards promotions and demotions with their effective date to the held assignment. Any
    ''' other type value is ignored.
    ''' </summary>
    Private Sub PromotionHandler(ByVal Type As JobAssignment.PromoteDemoteType, ByVal DateEffective As Date)
        Select Case Type
            Case JobAssignment.PromoteDemoteType.Promotion
                _Assignment.PromoteDemote(JobAssignment.PromoteDemoteType.Promotion, DateEffective)
            Case JobAssignment.PromoteDemoteType.Demotion
                _Assignment.PromoteDemote(JobAssignment.PromoteDemoteType.Demotion, DateEffective)
        End Select
    End Sub

End Class
