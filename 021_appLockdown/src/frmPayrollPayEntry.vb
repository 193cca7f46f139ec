' A data-entry dialog that records a resident's unpaid pay figures (hours, overtime, bonus, days
' and weekly hours) against one of their job assignments for the pay period the caller supplies.
' The caller sets PayPeriodStart, PayPeriodEnd and _JobAssignments, and optionally Resident,
' before showing the form. Load caches pay grades and jobs and, under the WV deduction format,
' switches to weekly entry and loads the previous month's payroll details. Choosing a resident
' fills the assignment combo, and choosing an assignment fills the inputs. Save re-reads the
' assignment, copies the inputs onto it, and writes it only if the computed pay is not negative.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports libLockdown
Imports clDatabase
Imports System.Globalization


Public Class frmPayrollPayEntry
    ''' <summary>
    ''' Supplied by the caller before Load, and reloaded here after an assignment is added or
    ''' terminated; LoadJobAssignmentCombo walks it, so it must be set before a resident is chosen.
    ''' </summary>
    Public _JobAssignments As JobAssignmentsList
    Dim _JobPayGrades As New JobPayGradesList
    Dim _Jobs As New ResidentWorkerJobList
    Dim _Resident As FinancialEntity
    Dim _PayPeriodStart As Date
    Dim _PayPeriodEnd As Date
    ''' <summary>
    ''' Six slots, index 0 to 5, matching weekly boxes nmWk1 to nmWk6; each holds that week's hours
    ''' above 40, and UpdateOvertimeHours sums all six into the overtime box.
    ''' </summary>
    Dim OvertimeHours(5) As Decimal
    ''' <summary>
    ''' Weekly labels and boxes gathered once on Load so ToggleVisibleState can show or hide them as
    ''' a group.
    ''' </summary>
    Dim WeeklyHourControls As New ArrayList
    ''' <summary>
    ''' True while the weekly grid replaces the single hours box; only ToggleHourlyEntry flips it,
    ''' and Show/HideHourlyEntry and Save branch on it.
    ''' </summary>
    Dim WeeklyEntryENabled As Boolean = False

    Public Property PayPeriodStart As Date
        Get
            Return _PayPeriodStart

        End Get
        Set(value As Date)
            _PayPeriodStart = value

        End Set
    End Property

    Public Property PayPeriodEnd As Date
        Get
            Return _PayPeriodEnd
        End Get
        Set(value As Date)
            _PayPeriodEnd = value
        End Set
    End Property

    Dim PreviousPayrolls As New TransactionList
    Dim PayrollDetails As New PayrollDetailList
    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(v As FinancialEntity)
            _Resident = v
            ' A preset resident locks the finder, so the dialog stays on that resident; Load then
            ' fills the display directly.
            Me.UcAccountFind1.Enabled = False

        End Set
    End Property


    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Called once from Load; a second call would add every control to the list again.
    ''' </summary>
    Private Sub LoadHourlyControlsCollection()
        WeeklyHourControls.Add(lblPrev)
        WeeklyHourControls.Add(lblWk1)
        WeeklyHourControls.Add(lblWk2)
        WeeklyHourControls.Add(lblWk3)
        WeeklyHourControls.Add(lblWk4)
        WeeklyHourControls.Add(lblWk5)
        WeeklyHourControls.Add(lblWk6)
        WeeklyHourControls.Add(nmPrev)
        WeeklyHourControls.Add(nmWk1)
        WeeklyHourControls.Add(nmWk2)
        WeeklyHourControls.Add(nmWk3)
        WeeklyHourControls.Add(nmWk4)
        WeeklyHourControls.Add(nmWk5)
        WeeklyHourControls.Add(nmWk6)
    End Sub

    ''' <summary>
    ''' Switches between the single hours box and the weekly grid: the grid takes nmHours' current
    ''' visibility before nmHours is inverted, so one mode is visible at a time. The previous-week
    ''' pair stays hidden either way, and the overtime box is locked in weekly mode because the
    ''' weekly handlers compute it.
    ''' </summary>
    Private Sub ToggleHourlyEntry()
        ToggleVisibleState(WeeklyHourControls, Me.nmHours.Visible)
        Me.nmPrev.Visible = False
        Me.lblPrev.Visible = False
        Me.nmHours.Visible = Not Me.nmHours.Visible
        Me.lblHours.Visible = Not Me.lblHours.Visible
        WeeklyEntryENabled = Not WeeklyEntryENabled
        Me.nmOvertimeHours.Enabled = Not WeeklyEntryENabled
    End Sub

    ''' <summary>
    ''' Hides whichever hours entry the current mode uses, for pay types other than hours worked.
    ''' </summary>
    Private Sub HideHourlyEntry()
        If WeeklyEntryENabled Then
            ToggleVisibleState(WeeklyHourControls, False)
        Else
            Me.nmHours.Visible = False
            Me.lblHours.Visible = False
        End If
        Me.nmPrev.Visible = False
        Me.lblPrev.Visible = False
    End Sub

    Private Sub ShowHourlyEntry()
        If WeeklyEntryENabled Then
            ToggleVisibleState(WeeklyHourControls, True)
        Else
            Me.nmHours.Visible = True
            Me.lblHours.Visible = True
        End If
        Me.nmPrev.Visible = False
        Me.lblPrev.Visible = False
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>
    ''' Accepts the pick when it is committed or the finder has only one match. An inactive
    ''' resident-fund entity is refused when the user option forbids it, and the finder is cleared
    ''' for a new search.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If Committed OrElse UcAccountFind1.Items.Count = 1 Then
            If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Not Entity.IsActive AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.ResidentFund Then
                MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
                Me.UcAccountFind1.Clear()
                Me.UcAccountFind1.Focus()
                Exit Sub
            End If
            _Resident = Entity
            UpdateResidentDisplay()
        End If
    End Sub

    Private Sub UpdateResidentDisplay()

        Me.picAdd.Visible = True
        LoadJobAssignmentCombo()
        Me.cmbJobAssignments.Focus()

    End Sub

    Private Sub ucAccountFind1_Tab(sender As Object, e As KeyEventArgs) Handles UcAccountFind1.KeyDown
        If e.KeyCode = Keys.Tab Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from the resident's assignments whose job and pay grade are both in the
    ''' cached lists. i counts only added items, so SelectIndex is a combo position: with matching
    ''' assignments A and C (ID 7) and another resident's B between them, passing 7 selects index 1.
    ''' With no ID, the first item is selected.
    ''' </summary>
    Private Sub LoadJobAssignmentCombo(Optional JobAssignmentID As Integer = 0)

        Me.cmbJobAssignments.Items.Clear()
        Dim Item As ValueListItem
        Dim Grade As JobPayGrade
        Dim job As ResidentWorkerJob
        Dim j As JobAssignment
        Dim i As Integer
        Dim SelectIndex As Integer = 0


        For Each j In _JobAssignments
            If j.EntityID = _Resident.EntityID Then

                job = _Jobs.Find(j.JobID)
                Grade = _JobPayGrades.Find(j.JobPayGradeID)
                ' Both lookups must succeed because the display text uses both names; assignments
                ' failing either are left out of the combo.
                If Not job Is Nothing And Not Grade Is Nothing Then
                    Item = New ValueListItem
                    Item.DataValue = j
                    Item.DisplayText = job.Name & " (" & Grade.Name & ")"
                    Me.cmbJobAssignments.Items.Add(Item)
                    If j.JobAssignmentID = JobAssignmentID Then
                        SelectIndex = i
                    End If
                    i += 1
                End If
            End If

        Next
        If i > 0 Then
            Me.cmbJobAssignments.SelectedIndex = SelectIndex
            Me.cmdTerminate.Visible = True
        Else
            Me.cmdTerminate.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Re-entering the finder clears the combo and inputs, so values from the previous resident are
    ''' not carried into the next one.
    ''' </summary>
    Private Sub UcAccountFind1_Enter(sender As Object, e As EventArgs) Handles UcAccountFind1.Enter
        Me.cmbJobAssignments.Items.Clear()
        Me.picAdd.Visible = False
        Me.cmdTerminate.Visible = False

        Me.nmHours.Value = 0
        Me.nmOvertimeHours.Value = 0
        Me.nmBonusAmount.Value = 0
        Me.nmDaysWorked.Value = 0
        Me.nmPrev.Value = 0
        Me.nmWk1.Value = 0
        Me.nmWk2.Value = 0
        Me.nmWk3.Value = 0
        Me.nmWk4.Value = 0
        Me.nmWk5.Value = 0
        Me.nmWk6.Value = 0
        Me.txtComment.Text = String.Empty

    End Sub

    ''' <summary>
    ''' The pay-grade and job lists must be loaded before any Find on them in the combo, selection
    ''' and save code.
    ''' </summary>
    Private Sub frmPayrollPayEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _JobPayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)
        LoadHourlyControlsCollection()
        If Globals.GlobalSettings.UserOptions.PayrollDeductionFormat = FinancialEntity.PayrollDeductionFormat.WV Then
            ToggleHourlyEntry()
            ' With a PayPeriodStart on the 1st, one day back is the last day of the prior month,
            ' and subtracting that month's length minus one (30 - 1 = 29 days for a 30-day month)
            ' reaches its 1st.
            Dim PreviousMonthEndDate As Date = PayPeriodStart.Subtract(New TimeSpan(1, 0, 0, 0))
            Dim PreviousMonthStartDate As Date = PreviousMonthEndDate.Subtract(New TimeSpan(DateTime.DaysInMonth(PreviousMonthEndDate.Year, PreviousMonthEndDate.Month) - 1, 0, 0, 0))
            PayrollDetails.DBFindByPayrollDates(True, PayrollDetailList.DBFindEnum.All, 0, PreviousMonthStartDate, PreviousMonthEndDate)
            ' Loads the transactions behind those details so the selection handler can skip voided
            ' ones and match by assignment.
            PreviousPayrolls.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, PayrollDetails.BuildTransactionIDList)
            PayrollDetails.ActivateFilter(, "PayPeriodEndDate DESC, PayPeriodStartDate DESC")

        End If

        ' A resident preset through the property skips the finder's selection event, so the
        ' display is filled here.
        If Not _Resident Is Nothing Then
            Me.UcAccountFind1.Text = _Resident.DisplayNameID
            UpdateResidentDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the selected assignment by ID and facility into j, which is what gets saved. The
    ''' same values go onto the cached combo item so reselecting it shows what was entered. Only
    ''' hours-worked grades overwrite UnpaidHoursWorked; otherwise j keeps the stored value and
    ''' copies it to the cached item.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        Dim JobList As New JobAssignmentsList
        Dim j As JobAssignment

        If Me.cmbJobAssignments.SelectedIndex < 0 Then
            MsgBox("Select a job assignment first.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            JobList.DBFind(True, JobAssignmentsList.DBFindEnum.ByID, CType(Me.cmbJobAssignments.SelectedItem.DataValue, JobAssignment).JobAssignmentID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            If JobList.Count > 0 Then
                j = JobList(0)
            Else
                MsgBox("Missing job assignment.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        Dim assignment As JobAssignment = CType(Me.cmbJobAssignments.SelectedItem.DataValue, JobAssignment)
        Dim pg As JobPayGrade = _JobPayGrades.Find(assignment.JobPayGradeID)

        If pg.PayType = JobPayGrade.PayTypes.HoursWorked Then
            'the unpaid hours will be calculated based on the overtime hours and the regular hour entry chosen for the month
            If Not WeeklyEntryENabled Then
                j.UnpaidHoursWorked = Me.nmHours.Value
            Else
                ' Week 1 is capped at 40 inline, and weeks 2 to 6 subtract their overtime slot,
                ' which caps each at 40. Example: 45, 42 and 30 hours give 40 + (42 - 2) + 30 =
                ' 110 regular hours.
                Dim TotalHours As Decimal
                If Me.nmWk1.Value > New Decimal(40) Then
                    TotalHours = New Decimal(40)
                Else
                    TotalHours = Me.nmWk1.Value
                End If
                TotalHours += (Me.nmWk2.Value - OvertimeHours(1))
                TotalHours += (Me.nmWk3.Value - OvertimeHours(2))
                TotalHours += (Me.nmWk4.Value - OvertimeHours(3))
                TotalHours += (Me.nmWk5.Value - OvertimeHours(4))
                TotalHours += (Me.nmWk6.Value - OvertimeHours(5))
                j.UnpaidHoursWorked = TotalHours
            End If

        End If
        ' In weekly mode this box holds the sum kept by UpdateOvertimeHours, so overtime is stored
        ' apart from the capped regular hours.
        j.UnpaidOTHoursWorked = Me.nmOvertimeHours.Value
        j.UnpaidBonusAmount = Me.nmBonusAmount.Value
        j.UnpaidBonusHoursWorked = Me.nmBonusHours.Value
        j.UnpaidDaysWorked = Me.nmDaysWorked.Value
        j.Wk1Hours = Me.nmWk1.Value
        j.Wk2Hours = Me.nmWk2.Value
        j.Wk3Hours = Me.nmWk3.Value
        j.Wk4Hours = Me.nmWk4.Value
        j.Wk5Hours = Me.nmWk5.Value
        j.Wk6Hours = Me.nmWk6.Value

        j.PayrollComment = Me.txtComment.Text
        assignment.UnpaidHoursWorked = j.UnpaidHoursWorked

        assignment.UnpaidOTHoursWorked = Me.nmOvertimeHours.Value
        assignment.UnpaidBonusAmount = Me.nmBonusAmount.Value
        assignment.UnpaidBonusHoursWorked = Me.nmBonusHours.Value
        assignment.UnpaidDaysWorked = Me.nmDaysWorked.Value
        assignment.Wk1Hours = Me.nmWk1.Value
        assignment.Wk2Hours = Me.nmWk2.Value
        assignment.Wk3Hours = Me.nmWk3.Value
        assignment.Wk4Hours = Me.nmWk4.Value
        assignment.Wk5Hours = Me.nmWk5.Value
        assignment.Wk6Hours = Me.nmWk6.Value

        assignment.PayrollComment = Me.txtComment.Text

        ' The pay is computed from the re-read assignment with its pay grade and this period. A
        ' negative result shows a message and writes nothing, so the user can adjust the inputs.
        ' On success, focus returns to the finder, whose Enter handler clears the form for the
        ' next entry.
        Dim PayAmount As Integer = j.PayAmount(pg, Me._PayPeriodStart, Me._PayPeriodEnd)
        If PayAmount < 0 Then
            MessageBox.Show("You are attempting to pay the resident " & MoneyFormat(PayAmount) & ".  Residents cannot be paid a negative amount.", "Adjust Pay Amount")
        Else
            j.DBUpdate()
            Me.UcAccountFind1.Focus()
        End If

    End Sub

    Private Sub cmbJobAssignments_SelectionChanged(sender As Object, e As EventArgs) Handles cmbJobAssignments.SelectionChanged
        If Me.cmbJobAssignments.SelectedIndex < 0 Then Exit Sub

        Dim ja As JobAssignment = CType(Me.cmbJobAssignments.SelectedItem.DataValue, JobAssignment)
        Me.nmHours.Value = ja.UnpaidHoursWorked
        Me.nmOvertimeHours.Value = ja.UnpaidOTHoursWorked
        Me.nmBonusAmount.Value = ja.UnpaidBonusAmount
        Me.nmBonusHours.Value = ja.UnpaidBonusHoursWorked
        If ja.UnpaidDaysWorked < 0 Then
            Me.nmDaysWorked.Value = 0
        Else
            Me.nmDaysWorked.Value = ja.UnpaidDaysWorked
        End If
        If Globals.GlobalSettings.UserOptions.PayrollDeductionFormat = FinancialEntity.PayrollDeductionFormat.WV Then
            ' prevDate is PayPeriodStart minus its own day number, the last day of the prior
            ' month. enddate is that month's 1st, so the week difference tells how many
            ' Sunday-based weeks the month touches. Example: a 31-day month starting on a Saturday
            ' spans weeks w to w + 5, a difference of 5, so week 6 hours are used.
            Dim prevDate = PayPeriodStart.Subtract(New TimeSpan(PayPeriodStart.Day, 0, 0, 0))
            Dim paydayweeknum As Integer = Application.CurrentCulture.Calendar.GetWeekOfYear(prevDate, CalendarWeekRule.FirstDay, DayOfWeek.Sunday)

            Dim daycount As Integer = prevDate.Day - 1
            Dim enddate As Date = prevDate.Subtract(New TimeSpan(daycount, 0, 0, 0))

            Dim PrevWeekNumber = Application.CurrentCulture.Calendar.GetWeekOfYear(enddate, CalendarWeekRule.FirstDay, DayOfWeek.Sunday)
            For Each p As PayrollDetail In Me.PayrollDetails

                ' Each non-voided payroll of this assignment with positive hours in the month's
                ' last week overwrites nmPrev, so the last match enumerated wins.
                Dim t As Transaction = PreviousPayrolls.Find(p.TransactionID)
                If Not t.IsVoided AndAlso t.JobAssignmentID = ja.JobAssignmentID Then
                    Select Case paydayweeknum - PrevWeekNumber
                        Case 5
                            If p.Wk6Hours > 0 Then
                                Me.nmPrev.Value = p.Wk6Hours
                            End If
                        Case 4
                            If p.Wk5Hours > 0 Then
                                Me.nmPrev.Value = p.Wk5Hours
                            End If
                    End Select
                End If

            Next
        End If
        Me.nmWk1.Value = ja.Wk1Hours
        Me.nmWk2.Value = ja.Wk2Hours
        Me.nmWk3.Value = ja.Wk3Hours
        Me.nmWk4.Value = ja.Wk4Hours
        Me.nmWk5.Value = ja.Wk5Hours
        Me.nmWk6.Value = ja.Wk6Hours

        Dim pg As JobPayGrade = _JobPayGrades.Find(ja.JobPayGradeID)
        ' A stored -1 on a days-assigned grade is replaced by the assignment's assigned days
        ' within the period.
        If ja.UnpaidDaysWorked = -1 And pg.PayType = JobPayGrade.PayTypes.DaysAssigned Then Me.nmDaysWorked.Value = ja.AssignedDaysInPeriod(_PayPeriodStart, _PayPeriodEnd, _JobAssignments)
        ' Outside the by-unpaid-days method, the entry controls follow the pay type; under it,
        ' only the fixed-month help is shown and visibility is left as it was.
        If Globals.GlobalSettings.UserOptions.PayrollMethod <> Transaction.PayrollType.ByUnpaidDaysWorked Then
            Me.lblFixedMonthHelp.Visible = False
            Select Case pg.PayType
                Case JobPayGrade.PayTypes.HoursWorked
                    ShowHourlyEntry()
                Case Else
                    HideHourlyEntry()

            End Select
            If pg.PayType = JobPayGrade.PayTypes.DaysAssigned Then
                Me.nmDaysWorked.Visible = True
                Me.lblDaysWorked.Visible = True
            Else
                Me.nmDaysWorked.Visible = False
                Me.lblDaysWorked.Visible = False
            End If
        Else
            Me.lblFixedMonthHelp.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Recomputed after every weekly change, so the overtime box always equals the sum of the six
    ''' weekly excesses.
    ''' </summary>
    Private Sub UpdateOvertimeHours()
        Dim TotalOvertime As Decimal
        For i As Integer = 0 To Me.OvertimeHours.Length - 1
            TotalOvertime += Me.OvertimeHours(i)
        Next

        Me.nmOvertimeHours.Value = TotalOvertime

    End Sub

    ''' <summary>
    ''' Overtime is the excess above 40 (46 hours gives 6). The handler also runs when nmPrev
    ''' changes, but it only reads nmWk1.
    ''' </summary>
    Private Sub nmWk1_ValueChanged(sender As Object, e As EventArgs) Handles nmWk1.ValueChanged, nmPrev.ValueChanged
        If Me.nmWk1.Value > New Decimal(40) Then
            OvertimeHours(0) = Me.nmWk1.Value - 40
        Else
            OvertimeHours(0) = 0
        End If
        UpdateOvertimeHours()
    End Sub


    ''' <summary>
    ''' Same rule for week 2 in slot 1; Save subtracts this slot to cap week 2's regular hours.
    ''' </summary>
    Private Sub nmWk2_ValueChanged(sender As Object, e As EventArgs) Handles nmWk2.ValueChanged
        If Me.nmWk2.Value > New Decimal(40) Then
            OvertimeHours(1) = Me.nmWk2.Value - 40
        Else
            OvertimeHours(1) = 0
        End If
        UpdateOvertimeHours()

    End Sub

    ''' <summary>
    ''' Same rule for week 3, slot 2.
    ''' </summary>
    Private Sub nmWk3_ValueChanged(sender As Object, e As EventArgs) Handles nmWk3.ValueChanged
        If Me.nmWk3.Value > New Decimal(40) Then
            OvertimeHours(2) = Me.nmWk3.Value - 40
        Else
            OvertimeHours(2) = 0
        End If
        UpdateOvertimeHours()

    End Sub

    ''' <summary>
    ''' Same rule for week 4, slot 3.
    ''' </summary>
    Private Sub nmWk4_ValueChanged(sender As Object, e As EventArgs) Handles nmWk4.ValueChanged
        If Me.nmWk4.Value > New Decimal(40) Then
            OvertimeHours(3) = Me.nmWk4.Value - 40
        Else
            OvertimeHours(3) = 0
        End If
        UpdateOvertimeHours()

    End Sub

    ''' <summary>
    ''' Same rule for week 5, slot 4.
    ''' </summary>
    Private Sub nmWk5_ValueChanged(sender As Object, e As EventArgs) Handles nmWk5.ValueChanged
        If Me.nmWk5.Value > New Decimal(40) Then
            OvertimeHours(4) = Me.nmWk5.Value - 40
        Else
            OvertimeHours(4) = 0
        End If
        UpdateOvertimeHours()

    End Sub

    ''' <summary>
    ''' Same rule for week 6, slot 5.
    ''' </summary>
    Private Sub nmWk6_ValueChanged(sender As Object, e As EventArgs) Handles nmWk6.ValueChanged
        If Me.nmWk6.Value > New Decimal(40) Then
            OvertimeHours(5) = Me.nmWk6.Value - 40
        Else
            OvertimeHours(5) = 0
        End If
        UpdateOvertimeHours()

    End Sub

    ''' <summary>
    ''' Opens the assignment editor with a new assignment dated at the period start. On OK, it
    ''' reloads the facility's active assignments for the period, fills default unpaid days under
    ''' the by-unpaid-days method, and rebuilds the combo selecting the new assignment by the ID it
    ''' holds after the dialog.
    ''' </summary>
    Private Sub picAdd_Click(sender As Object, e As EventArgs) Handles picAdd.Click

        Dim frm As New frmJobAssignmentEdit
        Dim ja As New JobAssignment

        ja.DateAssigned = Me.PayPeriodStart
        frm.Resident = Me._Resident
        frm.Assignment = ja
        Dim result As DialogResult = frm.ShowDialog(Me)

        If result = Windows.Forms.DialogResult.OK Then
            Me._JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByFacilityID, 0, Globals.GlobalSettings.CurrentFacility.FacilityID, Me.PayPeriodStart, Me.PayPeriodEnd, False)
            If Globals.GlobalSettings.UserOptions.PayrollMethod() = Transaction.PayrollType.ByUnpaidDaysWorked Then
                Me._JobAssignments.AssignDefaultUnpaidDays(Me.PayPeriodStart, PayPeriodEnd)

            End If
            LoadJobAssignmentCombo(ja.JobAssignmentID)
        End If

    End Sub


    ''' <summary>
    ''' An assignment that already has linked transactions is terminated, and one with none is
    ''' deleted. Both paths then set the termination date to the day before the period start and
    ''' pull DateAssigned back to that day if it is later, so the assigned date never falls after
    ''' termination. Example: an assignment dated on the period start ends up assigned and
    ''' terminated on the same day.
    ''' </summary>
    Private Sub cmdTerminate_Click(sender As Object, e As EventArgs) Handles cmdTerminate.Click

        If Me.cmbJobAssignments.SelectedIndex < 0 Then Exit Sub

        Dim jaid As JobAssignment = Me.cmbJobAssignments.SelectedItem.DataValue
        Dim result As MsgBoxResult = MsgBox("Confirm that you want to terminate this work assignment.  A new work assignment will need to be created to re-open it." & vbCrLf & vbCrLf & "Do you want to terminate this work assignment?", MsgBoxStyle.YesNoCancel)
        If result = MsgBoxResult.Yes Then
            Dim tl As New TransactionList
            tl.DBFind(True, TransactionList.DBFindEnum.TransactionsByJobAssignmentID, jaid.JobAssignmentID)
            'See if any transactions were linked to the assignment
            If tl.Count > 0 Then
                jaid.Terminate()
            Else
                jaid.DeleteJobAssignment()
            End If

            If jaid.DateAssigned > PayPeriodStart.AddDays(-1) Then jaid.DateAssigned = PayPeriodStart.AddDays(-1)
            jaid.DateTerminated = PayPeriodStart.AddDays(-1)
            jaid.DBUpdate()


            Me._JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByFacilityID, 0, Globals.GlobalSettings.CurrentFacility.FacilityID, Me.PayPeriodStart, Me.PayPeriodEnd, False)
            If Globals.GlobalSettings.UserOptions.PayrollMethod() = Transaction.PayrollType.ByUnpaidDaysWorked Then
                Me._JobAssignments.AssignDefaultUnpaidDays(Me.PayPeriodStart, Me.PayPeriodEnd)
            End If

            LoadJobAssignmentCombo()
        End If

    End Sub


    ''' <summary>
    ''' Hover grows the control by 2 and shifts it right 1 and up 2; MouseLeave undoes exactly this,
    ''' so the two must stay paired. sender is used late-bound as Object.
    ''' </summary>
    Private Sub cmdContacts_MouseEnter(sender As Object, e As EventArgs) Handles cmdTerminate.MouseEnter, picAdd.MouseEnter
        'raise the save button cue
        sender.Width += 2
        sender.Height += 2
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
        sender.BorderStyle = 8
    End Sub

    ''' <summary>
    ''' Shifts left 1 and down 2 to look pressed; MouseUp applies the opposite shift.
    ''' </summary>
    Private Sub cmdContacts_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdTerminate.MouseDown, picAdd.MouseDown
        'depress the button
        sender.BorderStyle = 7
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)

    End Sub

    Private Sub cmdContacts_MouseUp(sender As Object, e As MouseEventArgs) Handles cmdTerminate.MouseUp, picAdd.MouseUp
        'un-depress the button
        sender.BorderStyle = 0
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
    End Sub

    ''' <summary>
    ''' Reverses MouseEnter's size and position change.
    ''' </summary>
    Private Sub cmdContacts_MouseLeave(sender As Object, e As EventArgs) Handles cmdTerminate.MouseLeave, picAdd.MouseLeave
        sender.BorderStyle = 0
        sender.Width -= 2
        sender.Height -= 2
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub


    Private Sub nmWk3_ValueChanged_1(sender As Object, e As EventArgs) Handles nmWk3.ValueChanged

    End Sub

    Private Sub nmWk5_ValueChanged_1(sender As Object, e As EventArgs) Handles nmWk5.ValueChanged

    End Sub

    Private Sub nmWk6_ValueChanged_1(sender As Object, e As EventArgs) Handles nmWk6.ValueChanged

    End Sub
End Class
