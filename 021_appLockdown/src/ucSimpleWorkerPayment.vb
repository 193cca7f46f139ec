' Lets a user enter timesheet days for resident workers and then run payroll for a date range.
' Start loads pay grades, jobs and the facility's active job assignments, binds the assignments to
' the grid and fills the job combo, and the other handlers depend on those lists. A user picks a
' resident, picks a job (which fills its default days), types days and presses Enter. That handler
' updates a matching assignment, or creates a timesheet assignment for the period, and then
' rebinds the grid. The pay button sends the loaded assignments and dates to the payroll batch
' routine, can print receipts, and closes the screen.
Imports libLockdown.modPayroll
Imports libLockdown

Public Class ucSimpleWorkerPayment

    Public _Jobs As New ResidentWorkerJobList
    ''' <summary>
    ''' Shared cursor. The combo loop, the days handler and grid row initialization all assign it,
    ''' so it holds whatever job was set last.
    ''' </summary>
    Public _Job As ResidentWorkerJob
    Public _PayGrades As New JobPayGradesList
    Public _PayGrade As JobPayGrade
    ''' <summary>
    ''' Reloaded from the database for each grid row; only its first item is used.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    Public _Resident As FinancialEntity
    Public _JobAssignments As New JobAssignmentsList
    ''' <summary>
    ''' False while the grid is being rebound and true once binding finishes.
    ''' </summary>
    Public _GridLoaded As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.

        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Start()
        ' Pay grades and jobs are loaded before the grid is bound, because row initialization
        ' looks up names and pay in these lists.
        _PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)
        ' Only active assignments for the current facility are loaded. This is both what the grid
        ' shows and what the pay button passes to payroll.
        _JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByFacilityID, 0, GlobalSettings.CurrentFacility.FacilityID)
        DisplayPayrollGrid()
        LoadJobCombo()
        UcAccountFind1.Select()

        dtStartDate.Value = Date.Today
        dtEndDate.Value = Date.Today

        'hide buttons if the user doesnt have access

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollEdit) Then
            Me.UcAccountFind1.Enabled = False
            Me.cmbJobs.Enabled = False
            Me.nmDays.Enabled = False
        End If

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollPay) Then
            Me.cmdPay.Enabled = False
        End If

    End Sub

    Public Sub DisplayPayrollGrid()
        _GridLoaded = False
        gridAssignments.BeginUpdate()
        ' Binding raises InitializeRow for each row, which fills the resident, pay grade, job and
        ' pay columns.
        gridAssignments.DataSource = _JobAssignments
        gridAssignments.DataBind()
        gridAssignments.EndUpdate()
        _GridLoaded = True
    End Sub

    Public Sub LoadJobCombo()
        Dim item As Infragistics.Win.ValueListItem
        cmbJobs.Items.Clear()
        ' The loop variable is the _Job field, so after the loop _Job refers to the last job in
        ' the list.
        For Each _Job In _Jobs
            If _Job.IsActive Then
                item = New Infragistics.Win.ValueListItem
                ' The job ID stored here is what the days handler compares with assignment.JobID
                ' and what AutoFillDays looks up.
                item.DataValue = _Job.ResidentWorkerJobID
                item.DisplayText = _Job.Name
                cmbJobs.Items.Add(item)
            End If
        Next
    End Sub

    Public Sub cmdPay_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPay.Click
        Dim Result As MsgBoxResult
        Dim FundEntity As FinancialEntity
        Dim Batch As Long
        Dim TransactionList As New TransactionList
        Dim CurrentTransaction As Transaction

        ' Two confirmations are required. Answering No or Cancel at either prompt leaves the
        ' screen open and does nothing.
        Result = MsgBox("This will create payroll transactions for all residents with job assignments during the period.  Incorrect usage could result in unrecoverable loss to the facility.  Are you sure?", MsgBoxStyle.YesNoCancel)
        If Result = Windows.Forms.DialogResult.Yes Then
            Result = MsgBox("Confirm that you want to create payroll for " & dtStartDate.Value.ToShortDateString & " to " & dtEndDate.Value.ToShortDateString & ".  This could take a long time to process.  During this time, do not disturb this workstation." & vbNewLine & vbNewLine & "Press Yes to process the payroll.", MsgBoxStyle.YesNoCancel, "Confirm Payroll")
            If Result = Windows.Forms.DialogResult.Yes Then
                ' The fund comes from user options. If no site fund matches, payroll stops before
                ' any transaction is created.
                FundEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ResidentWorkerFundID(""))
                If FundEntity Is Nothing Then
                    MsgBox("A resident worker fund must be set in the Program->Options->Accounts section.", MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    ' Uses the timesheet payroll type, the cash drawer's bank account, every
                    ' loaded assignment (hidden grid rows included) and the picked period. A
                    ' returned batch number above zero is treated as success.
                    Batch = FinancialEntity.PayrollPayments(Transaction.PayrollType.Timesheets, Nothing, FundEntity, "Payroll " & dtStartDate.Value.ToShortDateString & " to " & dtEndDate.Value.ToShortDateString, GlobalSettings.CashDrawer.BankAccountID, _JobAssignments, dtStartDate.Value, dtEndDate.Value, Now, Now, "", True)
                End If

                If Batch > 0 Then
                    If GlobalSettings.UserOptions.ResidentPayrollReceiptPrint("") Then
                        MessageBox.Show("Printing receipts for the resident.", "Printing Receipts")
                        ' Finds the transactions created in this batch by batch number and prints
                        ' one receipt for each.
                        TransactionList.DBFind(True, TransactionList.DBFindEnum.FindBySourceBatchingNumber, Batch)
                        If TransactionList.Count > 0 Then
                            For Each CurrentTransaction In TransactionList
                                Call PrintReceipt(ViewPrintEnum.Print, CurrentTransaction.TransactionID, False, True)
                            Next
                        Else
                            MsgBox("There are no receipts to print.", MsgBoxStyle.Exclamation)
                        End If
                    End If
                Else
                    MsgBox("No payroll entries were processed.", MsgBoxStyle.Exclamation)
                End If

                ' After both confirmations the screen closes, whether or not entries were
                ' processed, unless the fund was missing.
                DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

            End If
        End If

    End Sub

    Public Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Handles KeyPress and acts only on Enter (code 13). It needs a non-negative numeric day
    ''' count, a selected resident and a selected job.
    ''' </summary>
    Public Sub nmDays_Enter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nmDays.KeyPress
        Dim assignment As JobAssignment
        Dim decline As Boolean
        Dim PayGrades As JobPayGradesList
        Dim PayGrade As JobPayGrade
        Dim assignmentList As JobAssignmentsList

        If Asc(e.KeyChar) = 13 Then
            If IsNumeric(nmDays.Text) AndAlso CLng(nmDays.Text) >= 0 Then
                If Not UcAccountFind1.SelectedItem Is Nothing AndAlso UcAccountFind1.SelectedItem.DisplayText.Length > 0 Then
                    If Not cmbJobs.SelectedItem Is Nothing AndAlso cmbJobs.SelectedItem.DisplayText.Length > 0 Then
                        ' Set to True once an assignment is saved, which triggers the focus reset
                        ' and grid refresh below.
                        decline = False
                        ' First looks in the loaded list for an assignment with the same job and
                        ' resident, then updates its unpaid days and saves it.
                        For Each assignment In _JobAssignments
                            If assignment.JobID = cmbJobs.SelectedItem.DataValue AndAlso DirectCast(UcAccountFind1.SelectedItem.DataValue, FinancialEntity).EntityID = assignment.EntityID Then
                                assignment.UnpaidDaysWorked = nmDays.Text
                                assignment.DBUpdate(Nothing)
                                decline = True
                                Exit For
                            End If
                        Next
                        ' If none is loaded, queries the resident's active assignments at this
                        ' facility. A match is saved and then fetched by ID into _JobAssignments
                        ' so the grid can show it.
                        If decline = False Then
                            assignmentList = New JobAssignmentsList
                            _Resident = UcAccountFind1.SelectedItem.DataValue
                            assignmentList.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByEntityIDFacilityID, _Resident.EntityID, GlobalSettings.CurrentFacility.FacilityID)
                            For Each assignment In assignmentList
                                Debug.Print("Comparing " & assignment.JobID & " " & cmbJobs.SelectedItem.DataValue)
                                If assignment.JobID = cmbJobs.SelectedItem.DataValue AndAlso DirectCast(UcAccountFind1.SelectedItem.DataValue, FinancialEntity).EntityID = assignment.EntityID Then
                                    assignment.UnpaidDaysWorked = nmDays.Text
                                    assignment.DBUpdate(Nothing)
                                    _JobAssignments.DBFind(False, JobAssignmentsList.DBFindEnum.ByID, assignment.JobAssignmentID, 0)
                                    decline = True
                                    Exit For
                                End If
                            Next
                            If decline = False Then
                                'this is a problem, we do not have a job assignment that matches this resident and job need to add one
                                _Job = _Jobs.Find(Me.cmbJobs.SelectedItem.DataValue)
                                PayGrades = _Job.GetPayGrades
                                PayGrades.ActivateFilter("", "GradeLevel ASC", DataViewRowState.CurrentRows)
                                For Each PayGrade In PayGrades
                                    Exit For
                                Next
                                If _Job Is Nothing Or PayGrade Is Nothing Then
                                    MsgBox("The job or pay grade is invalid.", MsgBoxStyle.Critical)
                                Else
                                    ' The new assignment is marked as a timesheet, starts on the
                                    ' period start date, and is terminated with the period end
                                    ' date, so it covers only this period before being inserted.
                                    assignment = _Resident.CreateJobAssignment(_Job, PayGrade, GlobalSettings.CurrentFacility.FacilityID)
                                    assignment.IsTimesheet = True
                                    assignment.UnpaidDaysWorked = nmDays.Text
                                    assignment.DateAssigned = dtStartDate.Value
                                    assignment.Terminate()
                                    assignment.DateTerminated = dtEndDate.Value
                                    assignment.DBNew(Nothing)
                                    _JobAssignments.DBFind(False, JobAssignmentsList.DBFindEnum.ByID, assignment.JobAssignmentID, 0)
                                    decline = True
                                End If
                            End If
                        End If
                        ' Runs whenever a resident and a job are selected, even if nothing was
                        ' saved. Marking the key handled stops further Enter processing.
                        gridAssignments.Selected.Rows.Clear()
                        e.Handled = True

                        ' After a save, focus goes back to the account finder for the next entry
                        ' and the grid is rebound.
                        If decline Then
                            UcAccountFind1.Select()
                            DisplayPayrollGrid()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub cmbJobs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbJobs.KeyPress
        ' Pressing Enter on a selected job fills the default days and moves focus to the days
        ' field.
        If Asc(e.KeyChar) = 13 AndAlso Not cmbJobs.SelectedItem Is Nothing Then
            Call AutoFillDays()
            nmDays.Select()
            e.Handled = True
        End If
    End Sub

    Private Sub cmbJobs_SelectionChanged(sender As Object, e As System.EventArgs) Handles cmbJobs.SelectionChanged
        Call AutoFillDays()
    End Sub

    Private Sub AutoFillDays()
        If Not cmbJobs.SelectedItem Is Nothing Then
            ' Selection changes also call this, so switching jobs replaces any typed day count
            ' with the new job's DefaultDays.
            nmDays.Value = CType(_Jobs.Find(cmbJobs.SelectedItem.DataValue), ResidentWorkerJob).DefaultDays
        End If
    End Sub

    'this is the search picture on the account find
    Private Sub picSearch_Click(sender As Object, e As System.EventArgs) Handles picSearch.Click
        Me.UcAccountFind1.ActivateSearchOptionMenu()
    End Sub


    Private Sub gridAssignments_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridAssignments.InitializeRow

        ' Each bound row is matched back to its assignment object by JobAssignmentID so that pay
        ' can be computed.
        Dim _JobAssignment = _JobAssignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, e.Row.Cells("JobAssignmentID").Value)

        ' Runs one database query per row on every bind to get the resident's name.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, e.Row.Cells("EntityID").Value)
        If _Residents.Count > 0 Then
            _Resident = _Residents.Item(0)
            e.Row.Cells("Resident").Value = _Resident.Name
        End If
        _PayGrade = _PayGrades.Find(e.Row.Cells("JobPayGradeID").Value)
        If Not _PayGrade Is Nothing Then
            e.Row.Cells("PayGrade").Value = _PayGrade.Name
            ' Pay is computed from the row's pay grade and the current date-picker range. It is
            ' shown only when both the pay grade and the assignment are found.
            If Not _JobAssignment Is Nothing Then e.Row.Cells("TotalPay").Value = MoneyFormat(_JobAssignment.PayAmount(_PayGrade, dtStartDate.Value, dtEndDate.Value))
        End If
        _Job = _Jobs.Find(e.Row.Cells("JobID").Value)
        If Not _Job Is Nothing Then
            e.Row.Cells("JobName").Value = _Job.Name
        End If
        ' Rows with zero or fewer unpaid days are hidden, so the grid lists only assignments that
        ' have days to pay.
        If e.Row.Cells("UnpaidDaysWorked").Value <= 0 Then
            e.Row.Hidden = True
        Else
            e.Row.Hidden = False
        End If

    End Sub

End Class
