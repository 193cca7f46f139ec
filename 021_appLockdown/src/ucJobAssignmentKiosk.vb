Imports libLockdown
Imports libLockdown.Globals

Public Class ucJobAssignmentKiosk
    ''' <summary>
    ''' _CurrentModeID holds InactiveMode, CheckOutMode or the selected pay grade ID, so a pay grade
    ''' with ID 0 or -1 could not be told apart from these modes.
    ''' </summary>
    Const InactiveMode As Integer = 0
    Const CheckOutMode As Integer = -1

    ''' <summary>
    ''' Matched against the whole trimmed scan, ignoring case.
    ''' </summary>
    Const CheckoutString As String = "CHECKING-OUT"
    ''' <summary>
    ''' Matched against the first two characters, ignoring case; the rest of the scan is the pay
    ''' grade ID.
    ''' </summary>
    Const PaygradeString As String = "PG"

    Dim _Residents As New FinancialEntityList
    Dim _Assignments As New JobAssignmentsList
    ''' <summary>
    ''' EntityIDs already given a visible row during the current bind.
    ''' </summary>
    Dim _ProcessedResidents As New ArrayList
    Dim _Jobs As New ResidentWorkerJobList
    Dim _CurrentJob As ResidentWorkerJob
    Dim _JobPayGrades As New JobPayGradesList
    Dim _CurrentPaygrade As JobPayGrade
    Private WithEvents _timMaintenance As Timer
    Private WithEvents _timRefocus As Timer
    Dim _LastClearDate As DateTime = DefaultDate
    Dim _ProcessingMaintenance As Boolean = False
    Dim _CurrentModeID As Integer = InactiveMode
    Dim _LastBarcodeScan As DateTime = DefaultDate

#Region " ---------Initialization---------"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " ---------Public subroutines---------"
    Private Sub ucJobAssignmentKiosk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load necessary data and start maintenance thread
        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllByFacility, GlobalSettings.CurrentFacility.FacilityID, 0)
        ' Pay grades are limited to the jobs just loaded, so the jobs must be loaded first. Items
        ' missing from these caches are looked up in the database by the scan handler, which
        ' then adds them to the caches.
        _JobPayGrades.DBFind(True, JobPayGradesList.DBFindEnum.JobIDListActive, _Jobs.BuildJobIDListString)
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)
        _timMaintenance = New Timer
        _timMaintenance.Interval = 600000    '= 10 minutes
        _timMaintenance.Start()

        'Set the last clear date as now so it does not immediately clear everything
        'due to odd old assignment record issues.  The next clear will be tomorrow at roughly the same time.
        _LastClearDate = DateNow()

        'Load the grid for the first time
        LoadGrid()

        'Setup the UI
        UpdateDisplay()
    End Sub

    Private Sub _timMaintenance_Tick(sender As Object, e As EventArgs) Handles _timMaintenance.Tick
        ' Skips a tick while an earlier one is still running.
        If _ProcessingMaintenance = False Then
            Try
                _ProcessingMaintenance = True

                'If this is the day after the clear date, then clear old rows - after yesterday there are none that should show on the kiosk.
                If DateToday.AddDays(-1) >= _LastClearDate.Date Then
                    'Reload the grid which will remove the old assignments from the view.
                    LoadGrid()
                    _LastClearDate = DateNow()
                End If

            Catch ex As Exception
                ' Only logged, so the kiosk keeps running. If LoadGrid fails, the clear date is
                ' not updated and the reload is retried on the next tick.
                EventLogEntry(Me.GetType, "Exception during job assignment maintenance timer: " & vbNewLine & vbNewLine & ex.Message, EventLogType.Error)
            Finally
                _ProcessingMaintenance = False
            End Try
        End If
    End Sub
#End Region

#Region " ---------Private subroutines---------"
    ''' <summary>
    ''' Only assignments created today at this station are loaded, so yesterday's rows drop out on
    ''' the first reload after midnight.
    ''' </summary>
    Private Sub LoadGrid()
        'Load the data for the user's station
        _Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.ByStationID, GlobalSettings.Station.StationID, _
                            GlobalSettings.CurrentFacility.FacilityID, DateToday, MaxDayDate(DateToday))

        'Clear out the keeper list of processed entities because the grid is being cleared out 
        _ProcessedResidents.Clear()

        With gridJobs
            'Start the grid update process
            .BeginUpdate()

            'Set the source and bind the grid
            .DataSource = _Assignments
            ' Binding raises InitializeRow for every row, which relies on the processed list
            ' having just been cleared.
            .DataBind()

            'Set the visibility of the various columns based on the current mode.
            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In .DisplayLayout.Bands(0).Columns
                Select Case col.Key.ToUpper
                    Case "RESIDENTNAME", "JOBSTATUS"
                        'Show these columns
                        col.Hidden = False
                    Case "JOBNAME"
                        ' Only checkout mode mixes jobs in the grid; in check-in mode the job is
                        ' already in the mode text.
                        If _CurrentModeID = CheckOutMode Then
                            col.Hidden = False
                        Else
                            col.Hidden = True
                        End If
                    Case Else
                        'Hide everything else
                        col.Hidden = True
                End Select
            Next

            'End the grid update process
            .EndUpdate()
        End With
    End Sub

    Private Sub gridJobs_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridJobs.InitializeRow
        Dim JobAssignmentID As Integer = e.Row.Cells("JobAssignmentID").Value
        Dim Assignment As JobAssignment = _Assignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, JobAssignmentID)

        Dim Job As ResidentWorkerJob = _Jobs.Find(Assignment.JobID)
        Dim Paygrade As JobPayGrade = _JobPayGrades.Find(Assignment.JobPayGradeID)
        Dim Resident As FinancialEntity = _Residents.Find(Assignment.EntityID)

        Dim ShouldDisplay As Boolean = True

        ' With no mode chosen nothing is shown. In checkout mode the job and pay grade are
        ' Nothing, so rows from every job pass.
        If (IsNothing(_CurrentJob) OrElse IsNothing(_CurrentPaygrade)) AndAlso _CurrentModeID <> CheckOutMode Then
            ShouldDisplay = False
        ElseIf IsNothing(_CurrentJob) = False AndAlso Job.ResidentWorkerJobID <> _CurrentJob.ResidentWorkerJobID Then
            ShouldDisplay = False
        ElseIf IsNothing(_CurrentPaygrade) = False AndAlso Paygrade.PayGradeID <> _CurrentPaygrade.PayGradeID Then
            ShouldDisplay = False
        End If

        ' Only the first row that passes the filter above is shown for a resident.
        If ShouldDisplay = True Then
            If _ProcessedResidents.Contains(Resident.EntityID) = False Then
                _ProcessedResidents.Add(Resident.EntityID)
            Else
                ShouldDisplay = False
            End If
        End If

        If ShouldDisplay = True Then
            e.Row.Hidden = False

            ' Builds "LastName SurName, FirstName MiddleName: ResidentIDString"; an empty SurName
            ' or MiddleName is left out along with its space.
            Dim SB As New System.Text.StringBuilder
            SB.Append(Resident.LastName)
            If Resident.SurName.Trim.Length > 0 Then
                SB.Append(" ")
                SB.Append(Resident.SurName)
            End If
            SB.Append(", ")
            SB.Append(Resident.FirstName)
            If Resident.MiddleName.Trim.Length > 0 Then
                SB.Append(" ")
                SB.Append(Resident.MiddleName)
            End If
            SB.Append(": ")
            SB.Append(Resident.ResidentIDString)

            e.Row.Cells("ResidentName").Value = SB.ToString
            SB = New System.Text.StringBuilder
            SB.Append(Job.Name)
            SB.Append(": ")
            SB.Append(Paygrade.Name)
            e.Row.Cells("JobName").Value = SB.ToString

            Dim JobStatus As String = String.Empty
            ' Deleted or terminated assignments stay in the grid and show as "Out".
            If Assignment.IsUserDeleted OrElse Assignment.DateTerminated > DefaultDate Then
                JobStatus = "Out"
            Else
                JobStatus = "Working"
            End If

            e.Row.Cells("JobStatus").Value = JobStatus

        Else
            e.Row.Hidden = True
        End If
    End Sub

    Private Sub UpdateDisplay()
        'Based on the current mode, display the appropriate configuration of items.
        Dim Mode As String = String.Empty
        Select Case _CurrentModeID
            Case InactiveMode
                'Check in mode is off, ask user for barcode
                Mode = "Scan a barcode to start."

            Case CheckOutMode
                'Checkout mode, waiting for scanning of resident to checkout
                Mode = "Check Out"

            Case Else
                'Checking in the resident to the selected job and paygrade.

                If IsNothing(_CurrentPaygrade) OrElse IsNothing(_CurrentJob) Then
                    ' Mode IDs other than 0 and -1 are only set together with a job and pay grade,
                    ' so this fires only if that pairing is broken.
                    Throw New ArgumentNullException("Job and Paygrade required.")
                End If

                Mode = _CurrentJob.Name & ": " & _CurrentPaygrade.Name
                'The text box needs to have focus so the user can continue checking in additional residents.
                'The grid shows jobs available and since we are in check in mode, the user needs to be able to
                'put the cursor wherever without hurting anything.
        End Select

        'Set up the display
        lblModeText.Text = Mode

        'Set focus to the text barcode text box and highlight any existing input
        txtBarcode.Focus()
        ' Selecting the text lets the next scan replace the previous one instead of appending to
        ' it.
        txtBarcode.SelectAll()
    End Sub

    Private Sub RestartFocusTimer()
        _timRefocus = New Timer
        _timRefocus.Interval = 5000
        _timRefocus.Start()
    End Sub

    Private Sub _timRefocus_Tick(sender As Object, e As EventArgs) Handles _timRefocus.Tick
        _timRefocus.Stop()
        UpdateDisplay()
    End Sub

    Private Sub txtBarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBarcode.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Try
                ' Tested before trimming, so a bare line end from the scanner is ignored while the
                ' grid still reloads below.
                If txtBarcode.Text.Length > 1 Then
                    Dim Scan As String = txtBarcode.Text.Trim
                    'The scanner puts a return after the end, so any text should have more than
                    'one character in it if it is a real scan (vs just a new line).
                    _LastBarcodeScan = DateNow()

                    'Scans will have several possibilities, so check for them as well as the data
                    'in those fields.
                    If Scan.Substring(0, 2).ToUpper = PaygradeString Then
                        'Pay grade ID to switch to, find the pay grade, job name
                        Dim NewPaygradeID As Integer
                        Dim NewPaygrade As JobPayGrade = Nothing
                        Dim NewJob As ResidentWorkerJob = Nothing

                        ' Implicit conversion: "PG12" selects pay grade 12. A non-numeric
                        ' remainder throws and is reported through the message box below.
                        NewPaygradeID = Scan.Substring(2)
                        NewPaygrade = _JobPayGrades.Find(NewPaygradeID)

                        If IsNothing(NewPaygrade) Then
                            'The job pay grade is not in the cached grid who may not be active either
                            'so we have to try to find it.
                            Dim PayGrades As New JobPayGradesList
                            PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.PayGradeId, NewPaygradeID)

                            ' A pay grade found in the load-time cache is used without this active
                            ' check.
                            If PayGrades.Count > 0 AndAlso PayGrades(0).IsActive Then
                                NewPaygrade = PayGrades(0)
                                'Add it to the cache so the grid can show its rows.
                                _JobPayGrades.DBFind(False, JobPayGradesList.DBFindEnum.PayGradeId, NewPaygradeID)

                            Else
                                Throw New Exception("The scanned job is invalid.")
                            End If
                        End If

                        'Now that we have the pay grade, see if we have the job cached that matches it.
                        NewJob = _Jobs.Find(NewPaygrade.JobID)

                        If IsNothing(NewJob) Then
                            'The job associated with the pay grade is not cached.  This could be because it was
                            'not active, so find non-active jobs too to check for it.
                            Dim Jobs As New ResidentWorkerJobList
                            Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByJobID, NewPaygrade.JobID, Nothing)
                            If Jobs.Count > 0 AndAlso Jobs(0).IsActive Then
                                'A job that is active is found.
                                NewJob = Jobs(0)
                                'Add it to the cache so the grid can show its rows.
                                _Jobs.DBFind(False, ResidentWorkerJobList.DBFindEnum.ByJobID, NewPaygrade.JobID, Nothing)

                            Else
                                'A job that is active is not found.
                                Throw New Exception("The scanned job is invalid.")
                            End If
                        End If

                        'If we are here then the grade and job are indeed active.
                        _CurrentModeID = NewPaygrade.PayGradeID
                        ' Mode, pay grade and job change together only after both passed the
                        ' checks, so a rejected scan keeps the previous mode.
                        _CurrentPaygrade = NewPaygrade
                        _CurrentJob = NewJob

                    ElseIf Scan.ToUpper = CheckoutString Then
                        'Change to checkout mode
                        _CurrentModeID = CheckOutMode
                        ' Clearing these lets every row pass the filters in InitializeRow.
                        _CurrentJob = Nothing
                        _CurrentPaygrade = Nothing

                    Else
                        'Start the check in/out procedure for the resident, the text of the barcode is the resident ID
                        'Create the assignmentslist to use for checking out residents
                        Dim AList As New JobAssignmentsList

                        'Check to see if the Resident is cached in the resident list
                        Dim Resident As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, CInt(Scan))

                        If IsNothing(Resident) Then

                            'Try to look up the resident from the DB, as the Resident may not be cached since they may join later in the term
                            Dim FEList As New FinancialEntityList
                            FEList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Scan, Nothing, False)

                            If FEList.Count > 0 AndAlso FEList(0).IsActive Then
                                'Resident was not cached but was located on the DB
                                Resident = FEList(0)
                                'Add it to the cache so the grid can show the resident.
                                _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
                            Else
                                'Resident is not found in the list of residents, or the resident is not active right now
                                Throw New Exception("Could not locate the resident.")
                            End If
                        End If

                        'The Resident has been successfully located in the resident list, now perform checkin/checkout
                        Select Case _CurrentModeID
                            ' The resident is looked up before the mode is checked, so an unknown
                            ' resident reports "Could not locate the resident." even with no mode
                            ' chosen.
                            Case InactiveMode
                                Throw New Exception("Select a mode first.")

                            Case CheckOutMode
                                CheckoutResident(Resident)

                            Case Else
                                CheckinResident(Resident)

                        End Select
                    End If
                End If

            Catch ex As Exception
                EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
                MsgBox(ex.Message, MsgBoxStyle.Critical)

            Finally
                ' Runs after every Enter, including failed and empty scans, so the grid is re-read
                ' and focus returns to the barcode box each time.
                LoadGrid()
                UpdateDisplay()
            End Try

            'Eat the keypress, do not let it pass to the textbox
            e.Handled = True
        End If

    End Sub

    Private Sub txtBarcode_Leave(sender As Object, e As EventArgs) Handles txtBarcode.Leave
        'IDs sometimes can cause another control to grab focus to provide a stream of
        'keypresses that do not go to the text box.  They instead go to other objects
        'sometimes with shortcut keys/hot keys.  
        UpdateDisplay()
    End Sub

    Private Sub gridJobs_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridJobs.KeyPress
        'These is no data entry anywhere in the grid.  Rows are never selected
        'so keyboard navigation is not necessary and could get the user stuck in check in mode.

        'Update the state of the title to just show the job name and pay grade
        'do not let the key action do anything
        UpdateDisplay()
        e.Handled = True
    End Sub

    Private Sub CheckoutResident(Resident As FinancialEntity)
        'Start a jobassignment list
        Dim CheckOutList As New JobAssignmentsList

        'Bring in any Assignment records for the resident
        CheckOutList.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, Resident.EntityID, GlobalSettings.CurrentFacility.FacilityID)

        ' Checkout needs exactly one assignment for the resident at this facility, and it must
        ' have been created at this station.
        If CheckOutList.Count = 1 Then
            Dim Assignment As JobAssignment = CheckOutList(0)

            'Single record, Check if the JobAssignment is the correct one to delete. Only JobAssignments from the station should be deleted at this station.
            If Assignment.CreatedStationID <> GlobalSettings.Station.StationID Then

                Dim Station As New StationList
                Station.DBFind(StationList.DBFindEnum.ByID, Assignment.CreatedStationID)

                Throw New Exception("The resident's currently assigned job is invalid for checkout at this station.  They need to " & _
                                        "be checked out at " & Station(0).Name & ".")
            Else
                Assignment.Terminate()
                Assignment.DBUpdate(Nothing)
            End If

        ElseIf CheckOutList.Count > 1 Then
            Throw New Exception("The resident is assigned to multiple jobs and needs manual review.")
        Else
            Throw New Exception("The resident is not currently assigned a job.")
        End If
    End Sub

    ''' <summary>
    ''' Removes every assignment of the resident at this facility, not just ones created at this
    ''' station.
    ''' </summary>
    Private Sub DeleteResidentAssignments(Resident As FinancialEntity)
        Dim AList As New JobAssignmentsList
        AList.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, Resident.EntityID, GlobalSettings.CurrentFacility.FacilityID)

        Dim Assignment As JobAssignment = Nothing
        For Each Assignment In AList
            Assignment.DeleteJobAssignment()
            Assignment.DBUpdate(Nothing)
        Next
    End Sub

    Private Sub CheckinResident(Resident As FinancialEntity)
        'Add the resident to the job selected by supervisor.  Add a baseline of enough hours to avoid a divide by zero error and stop processing even if it is below the threshold
        'We will code in the defaults to something sufficient to allow the resident to work for a while and be done with this status, planning to resolve properly in the browse

        'Start a new jobassignmentlist
        Dim AList As New JobAssignmentsList

        'Load the jobassignmentList with the entity ID
        AList.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, Resident.EntityID, GlobalSettings.CurrentFacility.FacilityID)

        If AList.Count = 0 Then
            'Resident is not assigned to a resident job - get the JobAssignment and add it to the grid
            Dim Assignment As New JobAssignment
            Assignment.EntityID = Resident.EntityID
            ' In check-in mode the mode ID is the pay grade ID of the selected pay grade.
            Dim Paygrade As JobPayGrade = _CurrentPaygrade
            Assignment.JobPayGradeID = Paygrade.PayGradeID
            Assignment.JobID = Paygrade.JobID


            Assignment.DateAssigned = DateNow()

            'Set the resident's pay to the default pay as the loaded paygrade on the maintenance tab.
            'Business rule is to set this to the default when the resident is assigned to the job, then adjust as 
            'needed when creating payroll.

            Select Case GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("")

                Case JobPayGrade.PayTypes.DaysWorked, JobPayGrade.PayTypes.DaysAssigned
                    'For hourly payments the value is the number of days, so set the unpaid days worked accordingly
                    Assignment.UnpaidDaysWorked = GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength("")

                Case JobPayGrade.PayTypes.HoursWorked, JobPayGrade.PayTypes.HoursWorked
                    'For base payments, the value is a decimal monies number, so use unpaid hours worked.
                    Assignment.UnpaidHoursWorked = GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength("")

                Case JobPayGrade.PayTypes.MonthsAssigned, JobPayGrade.PayTypes.MonthsOverrideable
                    'For percentage payments, the value will be the percent so deduct a month of work for the oldest
                    'day worked.  Do this by multiplying 30 times the number of months option to set the number of days worked.
                    Assignment.UnpaidDaysWorked = 30 * GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength("")

            End Select

            Assignment.DBNew(Nothing)

        Else
            'Find the jobs that do not have the same paygrade as what we have selected,
            AList.ActivateFilter("JobPaygradeID <> " & _CurrentPaygrade.PayGradeID, "", DataViewRowState.CurrentRows)

            ' If every existing row is already on the selected pay grade, nothing is written, so
            ' scanning the same resident twice changes nothing. Otherwise all of the resident's
            ' rows at this facility are deleted and the method runs again; it stops only when a
            ' fresh lookup returns no rows or only rows on the current pay grade.
            If AList.Count > 0 Then
                'Resident has rows assigned to a different job and/or jobpaygrade - delete old JobAssignments at this facility and create new ones.
                DeleteResidentAssignments(Resident)
                'Recursively call checkin resident.
                CheckinResident(Resident)

            End If
        End If
    End Sub
#End Region

End Class
