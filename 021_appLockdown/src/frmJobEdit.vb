' A Windows form for editing a resident worker job and its pay grades. On load, for a positive
' JobID, it fills the controls from the matching job in _JobList, queries that job's active pay
' grades into _PayGrades and builds the facility drop-down. The pay grade add and edit dialogs
' receive the same _PayGrades list, so their changes appear once DisplayPaygrades rebinds the
' grid. Save writes the job first, then every pay grade, stamping new grades with the job's ID;
' Close deletes grades that never got a job ID. The caller must set _JobList, and JobID for an
' existing job, before the form loads.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

Public Class frmJobEdit


    ''' <summary>
    ''' Zero means a new job; a positive value selects an existing job in _JobList and enables the
    ''' assignment checks in delete and the active toggle.
    ''' </summary>
    Public JobID As Integer = 0
    Public _JobList As ResidentWorkerJobList
    ''' <summary>
    ''' Handed by reference to the pay grade dialog; soft-deleted grades stay in this list with
    ''' IsActive false and are only hidden in the grid.
    ''' </summary>
    Public _PayGrades As New JobPayGradesList
    ''' <summary>
    ''' Stays Nothing for a new job, which LoadFacilities treats as the "All" facility.
    ''' </summary>
    Dim _CurrentJob As ResidentWorkerJob

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub


    Public Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' For a new job the controls keep their designer values.
        If JobID > 0 Then
            _CurrentJob = _JobList.Find(JobID)


            txtName.Text = _CurrentJob.Name.Trim
            nmDefaultDays.Value = _CurrentJob.DefaultDays

            'Paygrades
            _PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, JobID)

            DisplayPaygrades()

            ' The active state lives in which label/picture pair is visible; cmdSave reads
            ' picActive.Visible as IsActive, so all four must stay in step.
            lblInactive.Visible = Not _CurrentJob.IsActive
            picInactive.Visible = Not _CurrentJob.IsActive
            lblActive.Visible = _CurrentJob.IsActive
            picActive.Visible = _CurrentJob.IsActive
            nmRentPercent.Value = _CurrentJob.RentPercent
            chkPreloadDays.Checked = _CurrentJob.PreloadDays

        End If

        ' Without PayrollJobEdit the user cannot toggle the state, edit or delete grades, or save;
        ' lblAdd is not disabled here.
        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollJobEdit) Then
            lblActive.Enabled = False
            lblInactive.Enabled = False

            lblEdit.Enabled = False
            lblDelete.Enabled = False
            cmdSave.Enabled = False
        End If

        'Only show default days when pay period based
        If Not GlobalSettings.UserOptions.PayrollMethod("") = Transaction.PayrollType.PayPeriod Then
            ' Default days are hidden unless the payroll method is PayPeriod.
            nmDefaultDays.Visible = False
            lblDefaultDays.Visible = False
        End If

        'Rent Collection can be performed at any facility
        LoadFacilities()


    End Sub

    Private Sub DisplayPaygrades()
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim newPaygrade As New JobPayGradesList

        'Display table data

        gridPayGrades.BeginUpdate()
        ' Binding a fresh empty list before _PayGrades makes the second binding a real change of
        ' source, so the grid rebuilds its rows from the list's current contents.
        gridPayGrades.DataSource = newPaygrade
        gridPayGrades.DataBind()
        gridPayGrades.EndUpdate()

        'Add the Pay field
        gridPayGrades.BeginUpdate()
        gridPayGrades.DataSource = _PayGrades
        gridPayGrades.DataBind()
        For Each row In gridPayGrades.Rows
            ' Pay is a display column filled from the rate matching the pay type: daily for both
            ' day types, monthly for both month types, hourly for hours; other types leave Pay
            ' untouched. For example, a DaysWorked grade with PayRateDaily 1500 shows
            ' MoneyFormat(1500) followed by " / d".
            If row.Cells("PayType").Value = JobPayGrade.PayTypes.DaysAssigned Or row.Cells("PayType").Value = JobPayGrade.PayTypes.DaysWorked Then
                row.Cells("Pay").Value = MoneyFormat(CLng(row.Cells("PayRateDaily").Value)) + " / d"
            ElseIf row.Cells("PayType").Value = JobPayGrade.PayTypes.MonthsAssigned Or row.Cells("PayType").Value = JobPayGrade.PayTypes.MonthsOverrideable Then
                row.Cells("Pay").Value = MoneyFormat(CLng((row.Cells("PayRateMonthly").Value))) + " / m"
            ElseIf row.Cells("PayType").Value = JobPayGrade.PayTypes.HoursWorked Then
                row.Cells("Pay").Value = MoneyFormat(CLng(row.Cells("PayRateHourly").Value)) + " / h"
            End If

        Next

        gridPayGrades.EndUpdate()

    End Sub

    Private Sub LoadFacilities()

        Dim facilities As New FacilityList()
        Dim item As ValueListItem
        ' The "All" item carries value 0 and is selected for a new job or FacilityID 0; otherwise
        ' the loop below selects the facility whose ID matches.
        cmbFacilities.Items.Add(New ValueListItem(0, "All"))

        If _CurrentJob Is Nothing OrElse _CurrentJob.FacilityID = 0 Then
            cmbFacilities.SelectedItem = cmbFacilities.Items(0)
        End If

        facilities.DBFind(FacilityList.DBFindEnum.All, 0)

        For Each f As Facility In facilities
            item = New ValueListItem
            item.DisplayText = f.Name
            item.DataValue = f.FacilityID
            cmbFacilities.Items.Add(item)

            If _CurrentJob IsNot Nothing AndAlso _CurrentJob.FacilityID = f.FacilityID Then
                cmbFacilities.SelectedItem = item
            End If
        Next

    End Sub

    Private Sub lblAdd_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdd.Click

        Dim paygradeEdit As New frmPayGradeEdit
        paygradeEdit._JobPayGradeList = _PayGrades
        paygradeEdit._JobID = JobID
        ' VisibleRowCount skips hidden inactive rows, so the dialog is told this is the first
        ' grade whenever no active grade is shown.
        If gridPayGrades.Rows.VisibleRowCount < 1 Then
            paygradeEdit.FirstPayGrade = True
        End If
        paygradeEdit.ShowDialog(Me)
        ' Changes arrive through the shared _PayGrades list, so only a refresh is needed, and only
        ' on OK.
        If paygradeEdit.DialogResult = Windows.Forms.DialogResult.OK Then
            DisplayPaygrades()
        End If

    End Sub

    Private Sub lblDelete_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDelete.Click

        If gridPayGrades.Selected.Rows.Count > 0 Then

            'Check that no items from that job group are assigned in Member Job Assignments
            Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
            Dim thisPP As JobPayGrade
            Dim canDelete As Boolean = True

            ' For an existing job, each assignment of the job is compared with every selected
            ' row's PayGradeID, and a single match blocks the whole delete; a new job skips this
            ' check.
            Dim assignList As New JobAssignmentsList
            If JobID > 0 Then
                assignList.DBFind(True, JobAssignmentsList.DBFindEnum.JobID, JobID, 0)
                For Each asgn As JobAssignment In assignList
                    For Each row In gridPayGrades.Selected.Rows
                        If asgn.JobPayGradeID = row.Cells("PayGradeID").Value Then
                            canDelete = False
                        End If
                    Next
                Next
            End If

            If canDelete Then
                For Each row In gridPayGrades.Selected.Rows
                    thisPP = _PayGrades.Find(row.Cells("PayGradeID").Value)

                    If thisPP IsNot Nothing Then
                        ' Deletion is soft and in memory only: IsActive false hides the row
                        ' through InitializeRow, and nothing reaches the database until Save.
                        thisPP.IsActive = False
                    End If

                Next
                gridPayGrades.Selected.Rows.Clear()
                DisplayPaygrades()
            Else
                MsgBox("This paygrade is currently assigned to a resident and cannot be deleted.")
            End If

        End If

    End Sub

    Private Sub lblEdit_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEdit.Click

        If gridPayGrades.Selected.Rows.Count > 0 Then
            Dim paygradeEdit As New frmPayGradeEdit
            paygradeEdit._JobPayGradeList = _PayGrades
            ' Only the first selected row is edited, even when several rows are selected.
            paygradeEdit._JobPayGradeID = gridPayGrades.Selected.Rows(0).Cells("PayGradeID").Value
            paygradeEdit._JobID = JobID
            paygradeEdit.ShowDialog(Me)
            If paygradeEdit.DialogResult = Windows.Forms.DialogResult.OK Then
                DisplayPaygrades()
            End If
        End If
    End Sub

    Public Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If txtName.Text = "" Then
            MsgBox("A job must have a name.")
            Exit Sub
        End If

        'No changes
        If JobID = 0 AndAlso Not picActive.Visible Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Exit Sub
        End If

        ' For a new job this lookup result is replaced below by NewResidentWorkerJob.
        Dim editJob As ResidentWorkerJob = _JobList.Find(JobID)

        ' At least one active grade must be visible. Otherwise the first-grade dialog opens; on OK
        ' the grid refreshes and the save stops, so Save must be pressed again; on Cancel a
        ' message is shown and the save stops.
        If gridPayGrades.Rows.VisibleRowCount > 0 Then
            ' Setting DialogResult here does not stop the handler; the writes below still run.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Dim paygradeEdit As New frmPayGradeEdit
            paygradeEdit.FirstPayGrade = True
            paygradeEdit._JobPayGradeList = _PayGrades
            paygradeEdit._JobID = JobID
            paygradeEdit.ShowDialog(Me)
            If paygradeEdit.DialogResult = Windows.Forms.DialogResult.OK Then
                DisplayPaygrades()
                Exit Sub
            ElseIf paygradeEdit.DialogResult = Windows.Forms.DialogResult.Cancel Then
                MsgBox("A job must have at least one paygrade.")
                Exit Sub
            End If
        End If

        ' The new job is created only after validation, so an abandoned save adds nothing to
        ' _JobList.
        If JobID = 0 Then
            editJob = _JobList.NewResidentWorkerJob
        End If


        'Job Name and Default Days
        editJob.Name = txtName.Text.Trim
        editJob.DefaultDays = nmDefaultDays.Value
        editJob.IsActive = picActive.Visible
        editJob.RentPercent = nmRentPercent.Value
        editJob.FacilityID = CInt(cmbFacilities.SelectedItem.DataValue)
        editJob.PreloadDays = chkPreloadDays.Checked

        ' The job is written before its grades so that a new job has a ResidentWorkerJobID to
        ' stamp on them.
        editJob.DBUpdate(Nothing)

        For Each pg As JobPayGrade In _PayGrades
            ' Grades added in this session have JobID below 1 and get the job's ID first; all
            ' other grades, soft-deleted ones included, are written as they are.
            If pg.JobID < 1 Then
                pg.JobID = editJob.ResidentWorkerJobID
                pg.DBUpdate(Nothing)
            Else
                pg.DBUpdate(Nothing)
            End If
        Next

    End Sub

    Public Sub cmdClose_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        'Remove any new paygrades that haven't been saved
        For Each pg As JobPayGrade In _PayGrades
            ' Only unsaved grades are removed; edits and soft-deletes to existing grades in
            ' _PayGrades are not written on Close.
            If pg.JobID < 1 Then
                pg.Delete()
                pg.DBUpdate(Nothing)
            End If

        Next

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Public Sub Inactives_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInactive.Click, lblInactive.Click, lblActive.Click, picActive.Click

        Dim assignments As New JobAssignmentsList

        If JobID > 0 Then
            ' Only assignments active at the current facility are checked. The same handler both
            ' deactivates and reactivates, so either direction is refused while such assignments
            ' exist. The toggle is written only on Save, and nothing happens for a new job.
            assignments.DBFind(True, JobAssignmentsList.DBFindEnum.ActiveByJobID, JobID, GlobalSettings.CurrentFacility.FacilityID)
            If assignments.Count > 0 Then
                MsgBox("This job cannot be deactivated because it is currently assigned to a resident.")
            Else
                lblInactive.Visible = Not lblInactive.Visible
                picInactive.Visible = Not picInactive.Visible
                lblActive.Visible = Not lblActive.Visible
                picActive.Visible = Not picActive.Visible
            End If
        End If


    End Sub

    Private Sub gridPayGrades_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPayGrades.InitializeRow
        ' Hides rows whose IsActive is 0, which is how soft-deleted grades disappear after
        ' DisplayPaygrades rebinds the grid.
        If e.Row.Cells("IsActive").Value = 0 Then
            e.Row.Hidden = True
        Else
            e.Row.Hidden = False
        End If

    End Sub

    Private Sub cmbUsers_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFacilities.ValueChanged

    End Sub
End Class
