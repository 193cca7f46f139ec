' Runs resident worker payroll for a chosen period. Start loads pay grades and jobs, applies the
' user's payroll permissions and sets the period, either with date pickers or, under Trays, with
' month and year combos. Loading assignments fixes the period in _StartDate and _EndDate, fills
' the shared JobAssignments list with unpaid assignments, shows any warnings and binds the grid,
' whose InitializeRow handler works out each row's days, hours and pay. Each row's Process check
' is kept in _dctProcess by assignment ID, and unchecked assignments are left out of the reports
' and the payroll run.
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals
Public Class ucResidentWorkerPayment
    Private _JobPayGrades As New JobPayGradesList
    Private _Residents As New FinancialEntityList
    Private _Jobs As New ResidentWorkerJobList
    Private _AlreadyPaidWarnings As String
    Private _OverlappingAssignmentsWarnings As String
    Private _WarningReportText As New System.Text.StringBuilder
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Makes the warnings report open automatically only the first time assignments load on this
    ''' screen; lblWarnings reopens it after that.
    ''' </summary>
    Private _WarningIssued As Boolean = False
    ''' <summary>
    ''' Per-resident value keyed by EntityID, filled while rows are initialized; it is cleared
    ''' around each grid binding so every binding pass starts empty.
    ''' </summary>
    Private _EntityDays As New Hashtable
    ''' <summary>
    ''' Process flag per JobAssignmentID. It outlives grid rebinding, so a row the user unchecked
    ''' stays unchecked after LoadJobAssignments and DisplayGrid run again.
    ''' </summary>
    Private _dctProcess As New Hashtable
    ''' <summary>
    ''' Holds each assignment's real TerminateUserID while SortAssignmentsByGrid borrows that field
    ''' as a sort key; ClearAssignmentSort puts the values back.
    ''' </summary>
    Private _dctTerminateIDs As New Hashtable
    Private _ResidentForRelease As FinancialEntity
    ''' <summary>
    ''' When set, the screen works on this one resident: Start loads its assignments at once, and
    ''' paying skips the first warning prompt, the long-processing notice and filing fees.
    ''' </summary>
    Public Property ResidentForRelease() As libLockdown.FinancialEntity
        Get
            Return _ResidentForRelease
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _ResidentForRelease = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Must run before the screen is used, because InitializeRow looks up pay grades and jobs in
    ''' the lists loaded here.
    ''' </summary>
    Public Sub Start()
        _JobPayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)

        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllByFacility, 0, 0)

        _Residents.Clear()
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollPay) Then
            cmdPay.Enabled = True
        Else
            cmdPay.Enabled = False
        End If

        dtStartDate.Value = Today
        dtEndDate.Value = Today
        _WarningIssued = False

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollEdit) Then
            Me.lblPayEntry.Enabled = False
            Me.lblPayEntry.Visible = False
        End If

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PayrollPay) Then
            cmdPay.Enabled = False
        End If

        LoadDateCombo(cmbMonths, Date.Now.Month)
        LoadYearCombo(cmbYear, Date.Now.Year - 1, 2)
        ' Under Trays the period is picked by month and year, and cmbMonths_ValueChanged copies
        ' that choice into the hidden date pickers.
        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Trays Then
            dtStartDate.Visible = False
            dtEndDate.Visible = False
            lblTo.Visible = False
            cmbMonths.Visible = True
            cmbMonths.SelectedIndex = Date.Now.Month - 1
            cmbYear.Visible = True
            cmbYear.SelectedIndex = 1
        End If

        If Not _ResidentForRelease Is Nothing Then
            If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Trays Then
                ' Under Trays the month after the latest payroll is selected when its year and month
                ' are in the loaded lists. ValueChanged then sets the date pickers from it.
                Dim dtNextPayroll As Date = _ResidentForRelease.GetLatestPayrollDate().AddMonths(1)
                ' The year is selected before the month because a year change reloads the month
                ' list and moves the selection to its last entry. The month check skips months
                ' that list does not hold. For example, a latest payroll in month 12 gives month 1
                ' of the next year.
                For intYearIndex As Integer = 0 To cmbYear.Items.Count - 1
                    If cmbYear.Items(intYearIndex).DataValue = dtNextPayroll.Year Then
                        cmbYear.SelectedIndex = intYearIndex
                        If dtNextPayroll.Month <= cmbMonths.Items.Count Then
                            cmbMonths.SelectedIndex = dtNextPayroll.Month - 1
                        End If
                        Exit For
                    End If
                Next
            Else
                ' Without Trays the period starts the day after the resident's latest payroll, and
                ' the end date stays at today.
                dtStartDate.Value = _ResidentForRelease.GetLatestPayrollDate().AddDays(1)
            End If
            ' Loads the assignments at once, so a release run needs no extra click.
            cmdLoadAssignments_Click(Me, System.EventArgs.Empty)
        End If
    End Sub
    Public Sub DisplayGrid()
        Dim lstAssignments As New List(Of JobAssignment)
        For Each objAssignment As JobAssignment In JobAssignments
            ' Only IDs not seen before get the default of True, so checks the user changed are
            ' kept when the list is reloaded.
            If Not _dctProcess.ContainsKey(objAssignment.JobAssignmentID) Then
                _dctProcess.Add(objAssignment.JobAssignmentID, True)
            End If
            lstAssignments.Add(objAssignment)
        Next

        ' Binding fires InitializeRow for each row, and that handler reads _dctProcess and
        ' _EntityDays. AfterCellUpdate ignores cell writes while the grid is updating.
        gridJobs.BeginUpdate()
        gridJobs.DataSource = lstAssignments
        _EntityDays.Clear()
        gridJobs.EndUpdate()
        _EntityDays.Clear()
    End Sub

    Public Sub cmdPay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPay.Click
        Dim lstTransactions As New TransactionList
        Dim objTransaction As Transaction
        Dim intResponse As MsgBoxResult
        Dim blnFilingFees As Boolean = True
        Dim strReceiptDesc As String = " This could take up to an hour to process.  During this time, do not disturb this workstation."

        Dim lstSchedules As New TransactionList
        Dim dtLastPayment As Date
        ' Under WV, filing fees are collected only if more than 20 days have passed since the
        ' newest unvoided filing fee combo. For example, 25 days gives True and exactly 20 gives
        ' False. If there is no such transaction, DefaultDate is used as the last date.
        If GlobalSettings.UserOptions.PayrollDeductionFormat = FinancialEntity.PayrollDeductionFormat.WV Then
            lstSchedules.DBFind(True, TransactionList.DBFindEnum.ComboTransactionsByComboType, Transaction.ComboTypeEnum.FilingFee)
            dtLastPayment = DefaultDate
            lstSchedules.ActivateFilter("IsVoided = 0", "DateWritten DESC", DataViewRowState.CurrentRows)
            If lstSchedules.Count > 0 Then
                dtLastPayment = lstSchedules(0).DateWritten
            End If
            If Date.Now.Subtract(dtLastPayment).Days > 20 Then
                blnFilingFees = True
            Else
                blnFilingFees = False
            End If
        End If

        ' A release run leaves intResponse unset, which is why the next condition also accepts a
        ' non-null _ResidentForRelease.
        If _ResidentForRelease Is Nothing Then
            intResponse = MsgBox("This will create payroll transactions for all residents with job assignments during the period.  Incorrect usage could result in unrecoverable loss to the facility.  Are you sure?", MsgBoxStyle.YesNoCancel)
        Else
            strReceiptDesc = String.Empty
            blnFilingFees = False
        End If
        If intResponse = MsgBoxResult.Yes OrElse Not _ResidentForRelease Is Nothing Then
            intResponse = MsgBox("Confirm that you want to create payroll for " & _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString & "." & strReceiptDesc & vbCrLf & vbCrLf & "Press Yes to process the payroll.", MsgBoxStyle.YesNoCancel, "Confirm Payroll")
            If intResponse = MsgBoxResult.Yes Then
                Dim objFund As FinancialEntity

                'verify that payroll fund has been assigned

                objFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ResidentWorkerFundID)

                If objFund Is Nothing Then
                    MsgBox("A resident worker fund must be set in the Program->Options->Accounts section.", MsgBoxStyle.Critical)
                    cmdClose_Click(sender, System.EventArgs.Empty)
                    Exit Sub
                End If

                Dim alRemovals As New ArrayList
                alRemovals = GetAssignmentsToRemove()
                ' Filing fees are dropped when more than half the assignments are unchecked. With
                ' 10 assignments, 6 unchecked gives 6 > 5 and no fees, while 5 unchecked does not.
                ' The division is a Double, so with 9 assignments 5 > 4.5 also turns fees off.
                If alRemovals.Count > JobAssignments.Count / 2 Then
                    blnFilingFees = False
                End If
                ' Runs backwards so that RemoveAt does not shift the indexes still to be visited.
                ' After this loop, JobAssignments holds only the checked assignments.
                For intIndex As Integer = JobAssignments.Count - 1 To 0 Step -1
                    Dim objAssignment As JobAssignment = JobAssignments(intIndex)
                    If alRemovals.Contains(objAssignment.JobAssignmentID) Then
                        JobAssignments.RemoveAt(intIndex)
                    End If
                Next
                ProgressBarWait(objFund, "Running Payroll")
                Dim lngTransactionID As Long
                Try
                    ' The returned combo transaction ID is used below to look up receipts and run
                    ' the report. A value of 0 or less is treated as nothing processed.
                    lngTransactionID = FinancialEntity.PayrollPayments(GlobalSettings.UserOptions.PayrollMethod, Nothing, objFund, "Payroll " & _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString, GlobalSettings.CashDrawer.BankAccountID, JobAssignments, _StartDate, _EndDate, Now, Now, "", blnFilingFees)
                    If GlobalSettings.UserOptions.PayrollDeductionFormat = FinancialEntity.PayrollDeductionFormat.WV Then
                        If blnFilingFees Then
                            MessageBox.Show("Payroll Complete.  Filing fees were collected.  If they should not have been, please go to the transaction fix screen and void the filing fees Combo transaction.", "Payroll Complete")
                        Else
                            MessageBox.Show("Payroll Complete", "Payroll Complete")
                        End If
                    End If

                    If lngTransactionID > 0 Then
                        If GlobalSettings.UserOptions.ResidentPayrollReceiptPrint Then
                            MessageBox.Show("Printing receipts for the resident.", "Printing Receipts")
                            lstTransactions.DBFind(True, TransactionList.DBFindEnum.FindAgainstCombo, lngTransactionID)
                            If lstTransactions.Count > 0 Then
                                For Each objTransaction In lstTransactions
                                    PrintReceipt(ViewPrintEnum.Print, objTransaction.TransactionID, False, True)
                                Next
                            Else
                                MsgBox("There are no receipts to print.", MsgBoxStyle.Exclamation)
                            End If
                        End If
                        RunPayrollReport(ViewPrintEnum.Print, lngTransactionID)
                    Else
                        MsgBox("No payroll entries were processed.", MsgBoxStyle.Exclamation)
                    End If
                Finally
                    ' The wait dialog is closed even if the payroll call throws. In that case the
                    ' exception passes on and the screen-closing line below is not reached.
                    CloseWait()
                End Try
                CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects the IDs of all grid rows whose Process cell is False, including hidden rows. Both
    ''' paying and the reports use this list.
    ''' </summary>
    Private Function GetAssignmentsToRemove() As ArrayList
        Dim NonPayroll As New ArrayList

        For Each objRow As UltraGridRow In gridJobs.Rows
            If objRow.Cells("Process").Value = False Then
                NonPayroll.Add(objRow.Cells("JobAssignmentID").Value)
            End If
        Next objRow
        Return NonPayroll
    End Function

    Public Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub gridJobs_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridJobs.InitializeRow
        Dim dteAssignedDate As Date
        Dim intAssignedDaysInPeriod As Integer = 0
        Dim decAssignedHoursInPeriod As Decimal = 0
        Dim objPayGrade As JobPayGrade
        Dim objResident As FinancialEntity
        Dim objAssignment As JobAssignment

        Dim intOTHours As Integer = 0
        Dim intTotalDaysSinceOT As Integer

        ' Puts back the saved Process flag that DisplayGrid registered for this assignment.
        e.Row.Cells("Process").Value = _dctProcess(CInt(e.Row.Cells("JobAssignmentID").Value))

        objPayGrade = _JobPayGrades.Find(e.Row.Cells("JobPayGradeID").Value)

        _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, e.Row.Cells("EntityID").Value)
        objResident = _Residents.Find(e.Row.Cells("EntityID").Value)


        ' If the row's pay grade is not found, no computed cells are filled.
        If Not objPayGrade Is Nothing Then
            e.Row.Cells("Paygrade").Value = objPayGrade.Name

            If Not objResident Is Nothing Then
                ' The entry is removed before the Add further down, because a Hashtable Add with
                ' an existing key throws. A resident with several rows therefore keeps one entry.
                If _EntityDays.Contains(objResident.EntityID) Then
                    intTotalDaysSinceOT = _EntityDays(objResident.EntityID)
                    _EntityDays.Remove(objResident.EntityID)
                End If
            End If

            objAssignment = JobAssignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, e.Row.Cells("JobAssignmentID").Value)

            ' Picks the day or hour source by pay type. DaysWorked fills the hours value, not
            ' days. MonthsOverrideable uses the stored unpaid days unless they are -1; in that
            ' case it works them out from the period and the whole JobAssignments list.
            Select Case objPayGrade.PayType
                Case JobPayGrade.PayTypes.MonthsAssigned, JobPayGrade.PayTypes.HoursWorked
                    intAssignedDaysInPeriod = objAssignment.AssignedDaysInPeriod(dtStartDate.Value, dtEndDate.Value)
                Case JobPayGrade.PayTypes.DaysAssigned
                    intAssignedDaysInPeriod = objAssignment.UnpaidDaysWorked
                Case JobPayGrade.PayTypes.DaysWorked
                    decAssignedHoursInPeriod = objAssignment.UnpaidHoursWorked
                Case JobPayGrade.PayTypes.MonthsOverrideable
                    If objAssignment.UnpaidDaysWorked <> -1 Then
                        intAssignedDaysInPeriod = objAssignment.UnpaidDaysWorked
                    Else
                        intAssignedDaysInPeriod = objAssignment.AssignedDaysInPeriod(dtStartDate.Value, dtEndDate.Value, JobAssignments)
                    End If
            End Select

            e.Row.Cells("Days").Value = intAssignedDaysInPeriod

            'Show the Hours row if number of days is less than one for preload day jobs
            'Show the Days row if number of days is 1 or more for preload day jobs

            If intAssignedDaysInPeriod < 1 And _Jobs.Find(objPayGrade.JobID).PreloadDays Then
                e.Row.Cells("Days").Hidden = True
            Else
                e.Row.Cells("Days").Hidden = False
            End If

            e.Row.Cells("UnpaidHours").Value = decAssignedHoursInPeriod
            ' Hours are shown only when there is at least one. For example, 0.5 or 0 hours leaves
            ' the cell hidden.
            If decAssignedHoursInPeriod < 1 Then
                e.Row.Cells("UnpaidHours").Hidden = True
            Else
                e.Row.Cells("UnpaidHours").Hidden = False
            End If
            e.Row.Cells("UnpaidOvertimeHours").Value = objAssignment.UnpaidOTHoursWorked
            ' Overtime and bonus cells are shown only when their value is not zero.
            If objAssignment.UnpaidOTHoursWorked = 0 Then
                e.Row.Cells("UnpaidOvertimeHours").Hidden = True
            Else
                e.Row.Cells("UnpaidOvertimeHours").Hidden = False
            End If

            e.Row.Cells("BonusAmount").Value = MoneyFormat(objAssignment.UnpaidBonusAmount)
            If objAssignment.UnpaidBonusAmount = 0 Then
                e.Row.Cells("BonusAmount").Hidden = True
            Else
                e.Row.Cells("BonusAmount").Hidden = False
            End If
            e.Row.Cells("StartDate").Value = objAssignment.StartDateForPayPeriod(dtStartDate.Value).ToShortDateString
            e.Row.Cells("EndDate").Value = objAssignment.EndDateForPayPeriod(dtEndDate.Value).ToShortDateString
            ' Pay is computed against the full JobAssignments list and the same period used for
            ' the days above.
            e.Row.Cells("TotalPay").Value = MoneyFormat(objAssignment.PayAmount(objPayGrade, dtStartDate.Value, dtEndDate.Value, JobAssignments))
            If Not objResident Is Nothing Then
                e.Row.Cells("Resident").Value = objResident.Name
                e.Row.Cells("ResidentID").Value = objResident.ResidentIDString
                _EntityDays.Add(objResident.EntityID, intTotalDaysSinceOT)
            End If
            e.Row.Cells("JobName").Value = CType(_Jobs.Find(e.Row.Cells("JobID").Value), ResidentWorkerJob).Name

        End If


    End Sub

    Private Sub cmdLoadAssignments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLoadAssignments.Click

        ' Once the dates pass this check they are fixed in _StartDate and _EndDate. The pickers
        ' and combos are then disabled, so the dtStartDate and dtEndDate values that InitializeRow
        ' reads stay equal to them.
        If dtEndDate.Value < dtStartDate.Value Then
            MsgBox("The end date cannot be before the start date.", MsgBoxStyle.Exclamation)
        Else
            _StartDate = CDate(dtStartDate.Value)
            _EndDate = CDate(dtEndDate.Value)

            LoadJobAssignments()

            gridJobs.DisplayLayout.Bands(0).SortedColumns.Clear()
            ' Sorts the grid by Resident ascending (the False argument). The reports follow this
            ' on-screen order through SortAssignmentsByGrid.
            gridJobs.DisplayLayout.Bands(0).SortedColumns.Add(gridJobs.DisplayLayout.Bands(0).Columns("Resident"), False)

            DisplayGrid()

            chkSelectAll.Visible = True
            cmdLoadAssignments.Visible = False
            gridJobs.Visible = True
            cmdPay.Visible = True
            cmdPrint.Visible = True
            cmdView.Visible = True
            lblDoubleCheck.Visible = True
            lblPayEntry.Visible = True
            dtStartDate.Enabled = False
            dtEndDate.Enabled = False
            cmbMonths.Enabled = False
            cmbYear.Enabled = False

        End If
    End Sub

    Private Sub LoadJobAssignments()
        ' The warning texts are reset here. _OverlappingAssignmentsWarnings is only filled under
        ' Trays, and the empty string keeps its Length check valid otherwise.
        _AlreadyPaidWarnings = ""
        _OverlappingAssignmentsWarnings = ""
        _WarningReportText = New System.Text.StringBuilder

        If Not _ResidentForRelease Is Nothing Then
            ' DBFind is given _AlreadyPaidWarnings, and the check below reads whatever text is in
            ' it afterwards.
            JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDAndFacilityIDNoPaymentsInPeriod, _ResidentForRelease.EntityID, GlobalSettings.CurrentFacility.FacilityID, _StartDate, _EndDate, _AlreadyPaidWarnings)
        Else
            JobAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllByFacilityIDNoPaymentsInPeriod, 0, GlobalSettings.CurrentFacility.FacilityID, _StartDate, _EndDate, _AlreadyPaidWarnings)
        End If

        ' Under Trays, default unpaid days are assigned before overlaps are checked, so the
        ' overlap warnings use those days.
        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Trays Then
            JobAssignments.AssignDefaultUnpaidDays(_StartDate, _EndDate)
            _OverlappingAssignmentsWarnings = JobAssignments.OverlappingAssignmentWarnings(_StartDate, _EndDate)
        End If

        If _OverlappingAssignmentsWarnings.Length > 0 Then
            _WarningReportText.Append("These Residents have overlapping job assignments that total more than thirty days.  They will only be paid for a total of thirty days.  To pay the Resident for any additional days, click on Hourly/Bonus Entry, select the Resident and override the number of days on the job assignments.")
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(_OverlappingAssignmentsWarnings)
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(vbCrLf)
        End If

        If _AlreadyPaidWarnings.Length > 0 Then
            _WarningReportText.Append("These residents have already been paid for job assignments within the period.  They have been eliminated from the group payroll.  If you want to run a payroll for these residents, it must be done individually from the Edit Accounts screen.")
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(vbCrLf)
            _WarningReportText.Append(_AlreadyPaidWarnings)
        End If

        If _WarningReportText.Length > 0 Then
            lblWarnings.Visible = True
            If Not _WarningIssued Then
                PrintGenericReport(ViewPrintEnum.View, "Payroll Warnings", _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString, _WarningReportText.ToString)
                _WarningIssued = True
            End If
        Else
            lblWarnings.Visible = False
        End If

    End Sub

    Private Sub lblWarnings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWarnings.Click
        PrintGenericReport(ViewPrintEnum.View, "Payroll Warnings", _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString, _WarningReportText.ToString)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim ePrint As ViewPrintEnum

        ' Every SortAssignmentsByGrid call must be followed by ClearAssignmentSort, so that the
        ' borrowed TerminateUserID values are restored and the filter is removed.
        SortAssignmentsByGrid()
        ePrint = ViewPrintEnum.Print
        RunUnpaidPayrollReport(ePrint, JobAssignments, "", _StartDate, _EndDate)
        ClearAssignmentSort()
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        Dim ePrint As ViewPrintEnum

        ePrint = ViewPrintEnum.View
        SortAssignmentsByGrid()
        RunUnpaidPayrollReport(ePrint, JobAssignments, "", _StartDate, _EndDate)
        ClearAssignmentSort()
    End Sub

    ''' <summary>
    ''' Makes the report follow the grid's order and skip unchecked rows. Each assignment's
    ''' TerminateUserID is temporarily set to its grid row index, and a filter sorts on it.
    ''' </summary>
    Private Sub SortAssignmentsByGrid()
        Dim strFilter As String
        Dim alRemovals As ArrayList
        Dim strDelimitedExclusions As System.Text.StringBuilder

        _dctTerminateIDs.Clear()
        For i As Integer = 0 To gridJobs.Rows.Count - 1
            For Each objAssignment As JobAssignment In JobAssignments
                If objAssignment.JobAssignmentID = gridJobs.Rows(i).Cells("JobAssignmentID").Value Then
                    _dctTerminateIDs.Add(objAssignment.JobAssignmentID, objAssignment.TerminateUserID)
                    objAssignment.TerminateUserID = i
                    Exit For
                End If
            Next
        Next

        alRemovals = GetAssignmentsToRemove()
        ' The leading 0 keeps the list valid when nothing is excluded. For example, unchecked IDs
        ' 12 and 15 give "JobAssignmentID NOT IN (0, 12, 15)", and none gives "(0)".
        strDelimitedExclusions = New System.Text.StringBuilder("(0")
        For Each intAssignment As Integer In alRemovals
            strDelimitedExclusions.Append(", ")
            strDelimitedExclusions.Append(intAssignment)
        Next
        strDelimitedExclusions.Append(")")
        JobAssignments.ActivateFilter("JobAssignmentID NOT IN " & strDelimitedExclusions.ToString, "TerminateUserID ASC", DataViewRowState.CurrentRows)
    End Sub
    Private Sub ClearAssignmentSort()
        ' The filter is removed first, so the restore loop visits every assignment and not only
        ' the filtered ones.
        JobAssignments.DeactivateFilter()
        For Each objAssignment As JobAssignment In JobAssignments
            objAssignment.TerminateUserID = _dctTerminateIDs(objAssignment.JobAssignmentID)
        Next
    End Sub

    Private Sub lblPayEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPayEntry.Click
        Dim frmPayEntry As New frmPayrollPayEntry

        ' The dialog gets the same list instance, so it works on the assignments shown here.
        ' Reloading afterwards brings the grid up to date, and _dctProcess keeps the existing
        ' checks.
        frmPayEntry._JobAssignments = JobAssignments
        frmPayEntry.PayPeriodStart = _StartDate
        frmPayEntry.PayPeriodEnd = _EndDate

        If Not _ResidentForRelease Is Nothing Then
            frmPayEntry.Resident = _ResidentForRelease
        End If

        frmPayEntry.ShowDialog()

        LoadJobAssignments()
        DisplayGrid()

    End Sub

    Private Sub cmbMonths_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.ValueChanged, cmbMonths.ValueChanged
        If sender Is cmbYear Then
            ' For the current year the month list only goes up to the current month; any other
            ' year gets all 12. The last month is then selected.
            If cmbYear.Value = Date.Now.Year Then
                LoadDateCombo(cmbMonths, Date.Now.Month)
            Else
                LoadDateCombo(cmbMonths, 12)
            End If
            cmbMonths.SelectedIndex = cmbMonths.Items.Count - 1
        End If
        ' Runs only when the combos are visible, which means Trays. The period becomes the whole
        ' month; for example, month 2 ends on day 28 or 29, as Date.DaysInMonth gives for that
        ' year.
        If cmbMonths.Visible And cmbMonths.SelectedIndex >= 0 And cmbYear.SelectedIndex >= 0 Then
            dtStartDate.Value = New Date(cmbYear.SelectedItem.DataValue, cmbMonths.Value, 1)

            dtEndDate.Value = New Date(cmbYear.SelectedItem.DataValue, cmbMonths.Value, Date.DaysInMonth(cmbYear.SelectedItem.DataValue, cmbMonths.Value))
        End If
    End Sub

    Private Sub gridJobs_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridJobs.AfterCellUpdate
        If e.Cell.Column.Key = "Process" Then
            ' Only the user's edits are copied into _dctProcess. Values written while the grid is
            ' binding already come from it.
            If Not gridJobs.IsUpdating Then
                _dctProcess(CInt(e.Cell.Row.Cells("JobAssignmentID").Value)) = e.Cell.Row.Cells("Process").Value
            End If
        End If
    End Sub

    Private Sub gridJobs_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridJobs.CellChange
        If e.Cell.Column.Key = "Process" Then
            If Not gridJobs.IsUpdating Then
                ' Leaving edit mode commits the checkbox at once, so AfterCellUpdate records the
                ' change without the user having to leave the cell.
                gridJobs.PerformAction(UltraGridAction.ExitEditMode)
            End If
        End If
    End Sub

    Private Sub chkSelectAll_CheckChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        For Each dgrRow As UltraGridRow In gridJobs.Rows
            ' Rows hidden in the grid keep their current Process value.
            If Not dgrRow.Hidden Then
                _dctProcess(CInt(dgrRow.Cells("JobAssignmentID").Value)) = chkSelectAll.Checked
                dgrRow.Cells("Process").Value = chkSelectAll.Checked
            End If
        Next
    End Sub

    Private Sub gridJobs_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles gridJobs.AfterSortChange

    End Sub
End Class
