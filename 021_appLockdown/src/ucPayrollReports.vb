' A user control that lets the user pick a date range, a location, jobs, pay grade numbers and a
' set of payroll reports, then runs each checked report for viewing or printing. Start must be
' called first: it sets default dates, shows or hides controls by payroll method, fills the
' location, month and year combos, and loads jobs and pay grades into the two checked list boxes.
' The View and Print buttons call RunReports. It turns the checked jobs and pay grade numbers into
' "IN (...)" filter strings with GetJobFilter and GetPayGradeFilter and applies them to the shared
' _Jobs and _PayGrades lists before each report call. The unpaid payroll report can also get its
' own ordering pass over assignments before it runs.
Imports System.Text
Imports libLockdown
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown.Globals

Public Class ucPayrollReports

    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Filled once by LoadJobs and then reused by every report run, so a filter activated on it
    ''' stays in place until something else replaces it; each report branch below activates its own
    ''' filter before use.
    ''' </summary>
    Private _Jobs As New ResidentWorkerJobList        'The list of jobs shown in the jobs list
    Private _PayGrades As New JobPayGradesList         'The list of pay grades of the jobs

    ''' <summary>
    ''' Runs every checked report in turn, in the order below, against the same date range and
    ''' location; the wait form is closed in the Finally block even when a report throws.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim oWaitForm As New frmWait        'Just shows the form for the user
        oWaitForm.Message = "Preparing the reports..."
        oWaitForm.Show()
        oWaitForm.Refresh()
        ' The start is forced to midnight and the end to 11:59:59 PM so the whole last day counts,
        ' e.g. 3 Mar to 5 Mar becomes 3 Mar 00:00:00 through 5 Mar 23:59:59; the date is
        ' round-tripped through the current culture's short date string.
        Dim dtFrom As Date = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        Dim dtTo As Date = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")
        Try
            If chkPayReport.Checked Then
                ' The filter text is built before ActivateFilter runs, and GetPayGradeFilter
                ' clears the _PayGrades filter while doing so, so the pay grade filter set on the
                ' next line is not affected by any filter left from an earlier branch.
                _Jobs.ActivateFilter("JobID IN " & GetJobFilter, "Name ASC", DataViewRowState.CurrentRows)
                _PayGrades.ActivateFilter("GradeLevel IN " & GetPayGradeFilter, "Name ASC", DataViewRowState.CurrentRows)
                ' DataValue is "%" when All Locations is chosen, as set in LoadLocation1Combo,
                ' otherwise the Location1 text itself.
                RunPayReport(Destination, cmbLocation1.SelectedItem.DataValue, dtFrom, dtTo, _Jobs, _PayGrades)
            End If
            If chkPayrollDetailsByInmate.Checked Then
                _Jobs.ActivateFilter("JobID IN " & GetJobFilter, "Name ASC", DataViewRowState.CurrentRows)
                _PayGrades.ActivateFilter("GradeLevel IN " & GetPayGradeFilter, "Name ASC", DataViewRowState.CurrentRows)
                RunInmatePayrollDetailsReport(Destination, cmbLocation1.SelectedItem.DataValue, dtFrom, dtTo, _Jobs, _PayGrades)
            End If
            If chkPayStub.Checked Then
                RunPayStubReport(Destination, dtFrom, dtTo, False)
            End If
            If chkPayStubByHousing.Checked Then
                RunPayStubReport(Destination, dtFrom, dtTo, True)
            End If
            If chkUnpaidPayStubs.Checked Then
                RunUnpaidPayStubs(Destination, dtFrom, dtTo)
            End If
            If chkUnpaidPayroll.Checked Then
                ' assignments ends up as the list handed to the report, while taAssignments first
                ' holds every assignment found and is later reused to collect them in print order.
                Dim assignments As New JobAssignmentsList 'List of jobs and pay grades to run
                Dim taAssignments As New JobAssignmentsList 'This hold all assignments

                Dim oJobs As New ResidentWorkerJobList          'The list of jobs related with the selected pay grades
                Dim oPayGrades As New JobPayGradesList           'The list of pay grades related with the selected jobs

                ' Copying only the checked jobs gives a job ID list, so the next line can keep pay
                ' grades that match both a checked grade level and a checked job.
                _Jobs.CopyInto(oJobs.BaseDataset, "JobID IN " & GetJobFilter, DataViewRowState.CurrentRows)
                _PayGrades.CopyInto(oPayGrades.BaseDataset, "GradeLevel IN " & GetPayGradeFilter & " AND JobID IN " & oJobs.BuildJobIDListString, DataViewRowState.CurrentRows)

                taAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.ByFacilityIDAndLocation1WithJobFilter, cmbLocation1.SelectedItem.DataValue, GetJobFilter, GlobalSettings.CurrentFacility.FacilityID, dtFrom, dtTo)
                ' Keeps only assignments whose pay grade survived the job and grade level filters
                ' above.
                taAssignments.CopyInto(assignments.BaseDataset, "JobPayGradeID IN " & oPayGrades.BuildPaygradeIDListString, "", DataViewRowState.CurrentRows)

                ' With savings hidden, the assignments are rebuilt in print order: jobs by name,
                ' then pay grades by level within each job, then entities by name and SSN.
                If Not GlobalSettings.UserOptions.ShowUnpaidPayrollSavings Then
                    taAssignments = New JobAssignmentsList
                    Dim oJobsSorted As New ResidentWorkerJobList     'Sorted list of jobs
                    Dim oJobsByID As New ResidentWorkerJobList       'The list of jobs related with the selected Job ID's

                    Dim oSortedPaygrades As New JobPayGradesList     'Sorted list of paygrades
                    Dim oPayGradesByJobID As New JobPayGradesList    'The list of pay grades related with the selected jobs' JobID

                    Dim oEntitiesSorted As New FinancialEntityList 'Sorted List of entities
                    Dim oEntitiesByID As New FinancialEntityList     'The list of entities related with the selected assignments

                    Dim ocwResidents As ResidentWorkerJob            'Used to loop through residents that hold the job
                    Dim ocwPayGrades As JobPayGrade                      'Used to loop throug pay grades
                    Dim ocwEntities As FinancialEntity                   'Used to loop through entities
                    Dim ocwAssignments As JobAssignment              'Used to loop through assiignments

                    Dim nUserID As Integer = 0

                    Dim sGradeFilter As String 'String for filtering assignments by paygrades
                    Dim sEntityFilter As String 'String for filtering assignments by entities

                    Dim sTotalFilter As String                          'String for assembling the total filter on assignments

                    ' Only the jobs that actually appear in the found assignments are loaded, then
                    ' copied sorted by name so the loop below walks them in that order.
                    oJobsByID.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByJobIDList, assignments.BuildJobIDListString, 0)
                    oJobsByID.CopyInto(oJobsSorted.BaseDataset, "", "Name ASC", DataViewRowState.CurrentRows) 'We need to order the jobs, so they print in that order

                    'Order the paygrades by level
                    oPayGradesByJobID.DBFind(True, JobPayGradesList.DBFindEnum.PayGradeIDList, assignments.BuildJobPayGradeIDListString)
                    ' ReversePaygradeLevels puts the highest grade level first within each job;
                    ' otherwise the lowest comes first.
                    If GlobalSettings.UserOptions.ReversePaygradeLevels Then
                        oPayGradesByJobID.CopyInto(oSortedPaygrades.BaseDataset, "", "JobID ASC, GradeLevel DESC, Name ASC", DataViewRowState.CurrentRows)
                    Else
                        oPayGradesByJobID.CopyInto(oSortedPaygrades.BaseDataset, "", "JobID ASC, GradeLevel ASC, Name ASC", DataViewRowState.CurrentRows)
                    End If

                    'Order the entities by name
                    oEntitiesByID.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, assignments.BuildEntityIDListString)
                    oEntitiesByID.CopyInto(oEntitiesSorted.BaseDataset, "", "Name ASC, SSNString ASC", DataViewRowState.CurrentRows)

                    ' For each job, each of its pay grades and each entity holding that grade, the
                    ' matching assignments are appended with a running number in TerminateUserID.
                    ' For example job A grade 1 entities X and Y get 0 and 1, then job A grade 2
                    ' entity X gets 2.
                    For Each ocwResidents In oJobsSorted
                        sTotalFilter = ""
                        sTotalFilter = ("JobID = " & ocwResidents.ResidentWorkerJobID)
                        oSortedPaygrades.ActivateFilter(sTotalFilter, "", DataViewRowState.CurrentRows)
                        For Each ocwPayGrades In oSortedPaygrades
                            sGradeFilter = " AND JobPaygradeID = " & ocwPayGrades.PayGradeID
                            assignments.ActivateFilter(sTotalFilter & sGradeFilter, "", DataViewRowState.CurrentRows)
                            ' Narrows the entity list to those that have an assignment in this job
                            ' and pay grade, so the inner loop only visits entities with rows to
                            ' add.
                            oEntitiesSorted.ActivateFilter("EntityID IN " & assignments.BuildEntityIDListString, "", DataViewRowState.CurrentRows)

                            assignments.DeactivateFilter()
                            For Each ocwEntities In oEntitiesSorted
                                sEntityFilter = " AND EntityID = " & ocwEntities.EntityID
                                assignments.ActivateFilter(sTotalFilter & sGradeFilter & sEntityFilter, "", DataViewRowState.CurrentRows)
                                For Each ocwAssignments In assignments
                                    ' The lookup by JobAssignmentID makes sure each assignment is
                                    ' added once even if it is reached more than once.
                                    Dim jaExisting As JobAssignment = taAssignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, ocwAssignments.JobAssignmentID)
                                    If jaExisting Is Nothing Then
                                        ' TerminateUserID is used here only as a sort key holding
                                        ' the sequence number, which the sort on the final copy
                                        ' relies on.
                                        ocwAssignments.TerminateUserID = nUserID
                                        taAssignments.AddRow(ocwAssignments.DataRow)
                                        nUserID += 1
                                    End If
                                Next
                            Next
                        Next
                    Next
                    assignments = New JobAssignmentsList
                    ' Sorting the copy by that sequence number reproduces the job, grade and
                    ' entity order built by the loops.
                    taAssignments.CopyInto(assignments.BaseDataset, "", "TerminateUserID ASC", DataViewRowState.CurrentRows)
                End If


                ' The title uses the location's display text, e.g. "For Residents In All
                ' Locations".
                RunUnpaidPayrollReport(Destination, assignments, "For Residents In " & cmbLocation1.SelectedItem.DisplayText, dtFrom, dtTo)
            End If

            If chkPerformancePayRecap.Checked Then
                Dim oPayGrades As New JobPayGradesList
                ' This report is given every pay grade rather than the checked ones; _Jobs is
                ' passed with whatever filter was last activated on it.
                oPayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
                RunPerformancePayReport(Destination, cmbLocation1.SelectedItem.DataValue, dtFrom, dtTo, _Jobs, oPayGrades)
            End If

            If chkCurrentJobAssignments.Checked Then
                _Jobs.ActivateFilter("JobID IN " & GetJobFilter, "Name ASC", DataViewRowState.CurrentRows)
                _PayGrades.ActivateFilter("GradeLevel IN " & GetPayGradeFilter, "Name ASC", DataViewRowState.CurrentRows)
                RunJobAssignmentsReport(Destination, _Jobs, _PayGrades)
            End If

            If chkPayrollJobBarcodes.Checked Then
                _Jobs.ActivateFilter("JobID IN " & GetJobFilter, "Name ASC", DataViewRowState.CurrentRows)
                _PayGrades.ActivateFilter("GradeLevel IN " & GetPayGradeFilter, "Name ASC", DataViewRowState.CurrentRows)
                RunPayrollJobBarcodesReport(Destination, _Jobs, _PayGrades)
            End If

        Finally
            oWaitForm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Must run before the control is used; later handlers rely on the combos, lists and visibility
    ''' set here.
    ''' </summary>
    Public Sub Start()
        dtStartDate.Value = Today()
        dtEndDate.Value = MaxDayDate(Today)

        ' The per-employee pay stub options are offered only for the Prisontrak payroll method.
        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Prisontrak Then
            chkPayStub.Visible = True
            chkPayStubByHousing.Visible = True
        Else
            chkPayStub.Visible = False
            chkPayStubByHousing.Visible = False
        End If

        LoadDateCombo(cmbMonths, 12)
        LoadYearCombo(cmbYear, 2000, Now.Year - 2000 + 1)
        LoadLocation1Combo()

        ' Prisontrak works by whole months, so the free date pickers are hidden and the month and
        ' year combos take their place.
        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Prisontrak Then
            dtStartDate.Visible = False
            dtEndDate.Visible = False

            lblTo.Visible = False
            lblAllDates.Visible = False

            cmbMonths.Visible = True
            ' The month and year handler only acts while cmbMonths is visible, so it is made
            ' visible before these indices are set; the last year item is chosen as the current
            ' year.
            cmbMonths.SelectedIndex = Now.Month - 1
            cmbYear.Visible = True
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If

        ' The pay report is offered for Prisontrak, or for PosseTrakUSM when either
        ' page-per-pay-grade or the WV deduction format is set.
        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.Prisontrak OrElse (GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.PosseTrakUSM AndAlso (GlobalSettings.UserOptions.PagePerPayGrade OrElse GlobalSettings.UserOptions.PayrollDeductionFormat = FinancialEntity.PayrollDeductionFormat.WV)) Then
            chkPayReport.Visible = True
            lblPickJobs.Visible = True
        Else
            chkPayReport.Visible = False
            lblPickJobs.Visible = False
        End If

        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.PosseTrakUSM Then
            chkPayrollDetailsByInmate.Visible = True
            lblPickJobsByInmate.Visible = True
        Else
            chkPayrollDetailsByInmate.Visible = False
            lblPickJobsByInmate.Visible = False
        End If

        If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.PosseTrakUSM AndAlso GlobalSettings.UserOptions.JobAssignmentByBarcodeEnable Then
            lblPickJobsBarcodes.Visible = True
            chkPayrollJobBarcodes.Visible = True
        Else
            lblPickJobsBarcodes.Visible = False
            chkPayrollJobBarcodes.Visible = False
        End If

        ' Loaded last so the list boxes are filled once the other controls are set up.
        LoadJobs()      'Load the jobs and pay grades into the lists
    End Sub

    ''' <summary>
    ''' Fills the location combo with an "All Locations" entry first, then one entry per non-empty
    ''' Location1 value returned for the financial entities.
    ''' </summary>
    Private Sub LoadLocation1Combo()
        'Initial value will put all location 1's in
        Dim ocItem As New Infragistics.Win.ValueListItem
        ocItem.DisplayText = "All Locations"
        ' "%" stands for every location and is passed on to the reports as the location value.
        ocItem.DataValue = "%"
        cmbLocation1.Items.Add(ocItem)
        cmbLocation1.SelectedIndex = 0

        'Load up values from Financial Entities
        Dim dsEntities As System.Data.DataSet
        dsEntities = FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location1, 0, 0, 0)

        Dim dr As System.Data.DataRow

        For Each dr In dsEntities.Tables(0).Rows
            If CStr(dr.Item("Location1")).Length > 0 Then
                ocItem = New Infragistics.Win.ValueListItem
                ocItem.DisplayText = dr.Item("Location1")
                ocItem.DataValue = dr.Item("Location1")
                cmbLocation1.Items.Add(ocItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds every job to clbJobs checked, sorted by name, and builds the pay grade list as "Pay
    ''' Grade 1" up to the highest pay grade level among the jobs, all checked. For example, jobs
    ''' whose highest levels are 2 and 3 give three pay grade entries.
    ''' </summary>
    Private Sub LoadJobs()
        _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllByFacility, GlobalSettings.CurrentFacility.FacilityID, 0)
        _PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)

        'Sort the jobs by name
        _Jobs.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        'Draw the jobs in the CheckedListBox
        Dim ocwJob As ResidentWorkerJob
        ' l tracks the index of the item just added, so SetItemChecked checks that job.
        Dim l As Integer
        Dim nMaxPayGradeLevel As Integer = 0
        Dim m As Integer
        For Each ocwJob In _Jobs
            ' GetMaxPayGradeLevel is passed the pay grades filtered to this job only; the filter
            ' is cleared again at the end of each pass.
            _PayGrades.ActivateFilter("JobID = " & ocwJob.ResidentWorkerJobID, "Name ASC", DataViewRowState.CurrentRows)
            clbJobs.Items.Add(ocwJob)
            clbJobs.SetItemChecked(l, True)
            l += 1

            'Counts the maximum pay grade level for drawing
            '   the checkboxes under Pay Grades
            m = ocwJob.GetMaxPayGradeLevel(_PayGrades)
            If nMaxPayGradeLevel < m Then nMaxPayGradeLevel = m
            _PayGrades.DeactivateFilter()
        Next

        'Draw the paygrades list box
        If nMaxPayGradeLevel > 0 Then
            For nCount As Integer = 0 To nMaxPayGradeLevel - 1 'Counter from 0 to nMaxPayGradeLevel - 1
                clbPayGrades.Items.Add("Pay Grade " & (nCount + 1).ToString)
                clbPayGrades.SetItemChecked(nCount, True)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Builds an IN list from the checked jobs' IDs, e.g. jobs 4 and 9 checked give "(4, 9)". A
    ''' length above 1 means an ID already follows the opening bracket, so a separator is needed.
    ''' </summary>
    Private Function GetJobFilter() As String
        Dim sbFilter As New StringBuilder
        sbFilter.Append("(")
        Dim ocwJob As ResidentWorkerJob
        For Each ocwJob In clbJobs.CheckedItems
            If sbFilter.Length > 1 Then
                sbFilter.Append(", ")
            End If
            sbFilter.Append(ocwJob.ResidentWorkerJobID)
        Next
        ' With nothing checked, "-1" is used so the IN clause is still well formed.
        If sbFilter.Length = 1 Then
            sbFilter.Append("-1")
        End If
        sbFilter.Append(")")
        Return sbFilter.ToString

    End Function

    ''' <summary>
    ''' Turns checked list indices into one-based grade levels, e.g. items 0 and 2 checked give "(1,
    ''' 3)". The filter is cleared first so Count covers all pay grade rows; an index is skipped
    ''' when Count is not greater than it. Returns "(-1)" when nothing is kept.
    ''' </summary>
    Private Function GetPayGradeFilter() As String
        _PayGrades.DeactivateFilter()
        Dim sbFilter As New StringBuilder
        sbFilter.Append("(")
        Dim nCurrent As Integer = 0
        For Each nPaygradeNumber As Integer In clbPayGrades.CheckedIndices
            nCurrent = nPaygradeNumber
            If _PayGrades.Count > nCurrent Then
                If sbFilter.Length > 1 Then
                    sbFilter.Append(", ")
                End If
                sbFilter.Append(nCurrent + 1)
            End If
        Next
        If sbFilter.Length = 1 Then
            sbFilter.Append("-1")
        End If
        sbFilter.Append(")")
        Return sbFilter.ToString
    End Function

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Assumes the parent form is Form1; any other parent makes DirectCast throw.
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Handles both the month and year combos and sets the range to the whole chosen month, e.g.
    ''' year 2024 and month 2 give 1 Feb 2024 to 29 Feb 2024 via DaysInMonth. cmbMonths.Value is
    ''' used as the month number, so it must be 1 to 12.
    ''' </summary>
    Private Sub cmbMonths_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonths.ValueChanged, cmbYear.ValueChanged
        If cmbMonths.Visible And cmbMonths.SelectedIndex >= 0 And cmbYear.SelectedIndex >= 0 Then
            dtStartDate.Value = New DateTime(cmbYear.SelectedItem.DataValue, cmbMonths.Value, 1)
            dtEndDate.Value = New DateTime(cmbYear.SelectedItem.DataValue, cmbMonths.Value, DateTime.DaysInMonth(cmbYear.SelectedItem.DataValue, cmbMonths.Value))
        End If

    End Sub

    ''' <summary>
    ''' Shared by all three "pick jobs" labels and toggles the job and pay grade pickers together.
    ''' It then widens both lists and places the pay grade list just to the right of the job list.
    ''' </summary>
    Private Sub lblPickJobs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPickJobs.Click, lblPickJobsByInmate.Click, lblPickJobsBarcodes.Click
        clbJobs.Visible = Not clbJobs.Visible
        chkSelectAllJobs.Visible = Not chkSelectAllJobs.Visible
        clbPayGrades.Visible = Not clbPayGrades.Visible
        chkSelectAllPayGrades.Visible = Not chkSelectAllPayGrades.Visible

        'Size the clb so we can see all of its contents.
        AutoSizeClb(clbJobs)
        AutoSizeClb(clbPayGrades)

        clbPayGrades.Location = clbJobs.Location
        clbPayGrades.Left = clbPayGrades.Left + clbJobs.Width

        chkSelectAllPayGrades.Left = clbPayGrades.Left
        chkSelectAllJobs.Left = clbJobs.Left

    End Sub

    ''' <summary>
    ''' Checking the box checks every job, and unchecking it clears every job, overriding any single
    ''' choices.
    ''' </summary>
    Private Sub chkSelectAllJobs_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAllJobs.CheckStateChanged
        For nCount As Integer = 0 To clbJobs.Items.Count - 1
            If chkSelectAllJobs.Checked Then
                clbJobs.SetItemCheckState(nCount, CheckState.Checked)
            Else
                clbJobs.SetItemCheckState(nCount, CheckState.Unchecked)
            End If
        Next

    End Sub

    Private Sub chkSelectAllPayGrades_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAllPayGrades.CheckStateChanged
        For nCount As Integer = 0 To clbPayGrades.Items.Count - 1
            If chkSelectAllPayGrades.Checked Then
                clbPayGrades.SetItemCheckState(nCount, CheckState.Checked)
            Else
                clbPayGrades.SetItemCheckState(nCount, CheckState.Unchecked)
            End If
        Next
    End Sub

    Private Sub clbJobs_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbJobs.SelectedValueChanged

    End Sub

    Private Sub UltraLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel1.Click

    End Sub

    ''' <summary>
    ''' Sets the widest range, 1 Jan 1990 to now, through the Text properties; RunReports later
    ''' takes only the date parts and stretches them to whole days.
    ''' </summary>
    Private Sub lblAllDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAllDates.Click
        dtStartDate.Text = CDate("1990-01-01")
        dtStartDate.Refresh()
        dtEndDate.Text = Date.Now
        dtEndDate.Refresh()
    End Sub

    ''' <summary>
    ''' Measures each item's text with a throwaway 1x1 bitmap's Graphics to find the widest in
    ''' pixels, rounded to a whole number when stored in the Long. It then widens the list to that
    ''' plus 45 pixels for the check boxes and scroll bar. It only ever widens, e.g. widest 180 and
    ''' width 200 give 225, while a list already 300 wide stays 300.
    ''' </summary>
    Private Sub AutoSizeClb(ByRef clb As CheckedListBox)
        'Find the longest string
        Dim nLongestChars As Long
        For Each str As Object In clb.Items
            Using bmp As New Bitmap(1, 1), graphic As Graphics = Graphics.FromImage(bmp)
                Dim size As SizeF = graphic.MeasureString(str.ToString, clb.Font)
                If size.Width > nLongestChars Then
                    nLongestChars = size.Width
                End If
            End Using
        Next

        'Take the width of the longest string and add the width of the vertical scroll bar 2x and 
        'The width of the checkboxes.
        If nLongestChars + 45 > clb.Width Then
            clb.Width = nLongestChars + 45
        End If

    End Sub
End Class
