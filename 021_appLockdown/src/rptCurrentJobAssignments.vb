''' <summary>
''' Prints one detail row per current job assignment, showing the resident, job, pay grade and pay
''' rate, and starts a new page whenever the job changes from the previous row. Setting
''' JobAssignments loads all pay grades and jobs plus the residents named by the assignments. It
''' then queues a resident and assignment ID pair for each assignment whose resident was found.
''' During the run, FetchData pulls the next pair into _ResidentID and _JobAssignmentID, and
''' Detail_Format looks up the matching records in the cached lists to fill the row. JobAssignments
''' must be set before the report runs, since the queue is filled only there.
''' </summary>
Public Class rptCurrentJobAssignments
    Private _JobAssignments As New libLockdown.JobAssignmentsList


    Public Property JobAssignments() As libLockdown.JobAssignmentsList
        Get

            Return _JobAssignments

        End Get
        Set(ByVal value As libLockdown.JobAssignmentsList)
            Dim loSSNactual As New libLockdown.JobAssignmentsList


            _JobAssignments = value

            ' The count guard keeps the ID list from being built empty, so no lookups run and
            ' nothing is queued for an empty list.
            If _JobAssignments.Count > 0 Then

                _JobPayGrades.DBFind(True, libLockdown.JobPayGradesList.DBFindEnum.All, Nothing)
                _Jobs.DBFind(True, libLockdown.ResidentWorkerJobList.DBFindEnum.All, Nothing, Nothing)
                ' Builds a parenthesised, comma-separated ID list for the resident lookup, for
                ' example EntityIDs 5 and 9 give "(5,9," and then "(5,9)" after the trailing comma
                ' is dropped.
                Dim lsIDList = "("
                For Each job In _JobAssignments
                    lsIDList &= (job.EntityID & ",")
                Next
                lsIDList = lsIDList.Remove(lsIDList.Length - 1, 1)
                lsIDList &= ")"

                _Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, lsIDList)
                _Residents.ActivateFilter(, "LastName ASC, FirstName DESC, SSNString ASC")

                ' Pairs are queued in the order of the assignment list, not in the sort order just
                ' applied to the residents, so that order decides the row order and the job page
                ' breaks.
                For Each assign In _JobAssignments

                    Dim resident As libLockdown.FinancialEntity = _Residents.Find(assign.EntityID)

                    ' An assignment whose resident was not loaded is never queued, so it gets no
                    ' row and is not counted.
                    If Not resident Is Nothing Then
                        _UnpaidPayrollEnumerator.add(resident.EntityID, assign.JobAssignmentID)
                    End If

                Next
            End If
        End Set
    End Property
    Private _JobPayGrades As New libLockdown.JobPayGradesList
    Private _Jobs As New libLockdown.ResidentWorkerJobList
    Private _ResidentID, _JobAssignmentID As Long
    Private _UnpaidPayrollEnumerator As New UnpaidPayrollEnumerator
    Private _Residents As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Zero means no row has been printed yet, so the first row never forces a page break.
    ''' </summary>
    Private _LastJobID As Integer = 0
    Private _TotalResidents As Long = 0
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title() As String

        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
        End Set

    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle() As String

        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
            ' The subtitle also becomes the document name.
            Me.Document.Name = value
        End Set

    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts pages as each footer is formatted; PageHeader_Format reads this count to decide
        ' whether to show the per-page title.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of " 'intentionally left off page count so it can be added up the print cycle
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Resetting here makes a re-run number its pages from 1 again.
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim loAssignment As libLockdown.JobAssignment
        Dim loPayGrade As libLockdown.JobPayGrade
        Dim loJob As libLockdown.ResidentWorkerJob
        Dim loResident As libLockdown.FinancialEntity
        Dim lnNewPage As Integer = 0
        Dim lnPayRate As Long = 0
        Dim lsPayType As String = String.Empty

        ' A value of -1 comes from FetchData once the queue is used up, and the row is then
        ' hidden.
        If Not _ResidentID = -1 Then
            loAssignment = _JobAssignments.Find(libLockdown.JobAssignmentsList.FindEnum.ByJobAssignmentID, _JobAssignmentID)

            If Not loAssignment Is Nothing Then

                loPayGrade = _JobPayGrades.Find(loAssignment.JobPayGradeID)
                loJob = _Jobs.Find(loAssignment.JobID)
                loResident = _Residents.Find(_ResidentID)

                ' Breaks before this row only when a previous job exists and differs, for example
                ' jobs 4, 4, 7 give a break before the third row only.
                If Not _LastJobID = 0 AndAlso Not _LastJobID = loJob.ResidentWorkerJobID Then
                    Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
                Else
                    Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None

                End If

                _LastJobID = loJob.ResidentWorkerJobID

                With loResident
                    txtID.Text = .ResidentIDString
                    txtName.Text = .Name
                End With
                With loJob
                    txtJob.Text = .Name
                End With
                txtPayGrade.Text = loPayGrade.Name

                ' Picks the rate field and suffix by pay type, for example DaysWorked uses
                ' PayRateDaily with "/d". A type not listed leaves the rate at 0 with no suffix.
                Select Case loPayGrade.PayType
                Case libLockdown.JobPayGrade.PayTypes.BonusOnly
                    lnPayRate = loPayGrade.PayRateBonusHourly
                    lsPayType = "/h"
                Case libLockdown.JobPayGrade.PayTypes.DaysAssigned
                    lnPayRate = loPayGrade.PayRateDaily
                    lsPayType = "/d"
                Case libLockdown.JobPayGrade.PayTypes.DaysWorked
                    lnPayRate = loPayGrade.PayRateDaily
                    lsPayType = "/d"
                Case libLockdown.JobPayGrade.PayTypes.HoursWorked
                    lnPayRate = loPayGrade.PayRateHourly
                    lsPayType = "/h"
                Case libLockdown.JobPayGrade.PayTypes.MonthsAssigned
                    lnPayRate = loPayGrade.PayRateMonthly
                    lsPayType = "/mo"
                Case libLockdown.JobPayGrade.PayTypes.MonthsOverrideable
                    lnPayRate = loPayGrade.PayRateMonthly
                    lsPayType = "/mo"
                End Select

                ' Because lnPayRate is Long, the chosen rate is converted to a whole Long before
                ' it is formatted.
                txtPay.Text = MoneyFormat(lnPayRate) & lsPayType

                ' Counts printed rows, so a resident with two queued assignments adds 2.
                _TotalResidents += 1

                Me.Detail.Visible = True
            Else
                Me.Detail.Visible = False
            End If
        Else
            Me.Detail.Visible = False
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Each call moves to the next queued pair, and Detail_Format then uses the stored IDs for
        ' that row.
        If _UnpaidPayrollEnumerator.MoveNext Then
            eArgs.EOF = False
            _ResidentID = _UnpaidPayrollEnumerator.ResidentID
            _JobAssignmentID = _UnpaidPayrollEnumerator.JobAssignmentID
        Else
            eArgs.EOF = True
            ' Both IDs are set to -1 so that a Detail_Format call after the end hides the row.
            _ResidentID = -1
            _JobAssignmentID = -1
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Shows the number of detail rows printed, not the number of distinct residents.
        txtTotalResidents.Text = _TotalResidents
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The per-page title appears only once a page footer has been formatted, so it stays
        ' hidden on the first page, where the report header carries the title.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub


End Class
