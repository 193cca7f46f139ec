' Builds a report of unpaid job-assignment pay per resident, showing days or hours, pay after
' savings, and the amount sent to savings, with totals in the report footer. Setting
' JobAssignments loads the lookup lists and fills an enumerator with resident and assignment ID
' pairs in name order. FetchData pulls one pair per detail row, and Detail_Format matches it
' against the cached lists, works out pay and adds to the running totals that ReportFooter_Format
' prints. StartDate, EndDate and JobAssignments must all be set before the report runs, because
' the enumerator is only created in this setter and the dates drive every pay figure.
Imports System.ComponentModel
Imports System.Linq.Expressions
Imports GrapeCity.ActiveReports.Calculation
Imports GrapeCity.ActiveReports.Document.Drawing
Imports libLockdown

Partial Public Class rptUnpaidPayrollWithSavings


    Public Property StartDate As Date
        Get
            Return _Start
        End Get
        Set(ByVal value As Date)
            _Start = value
        End Set
    End Property
    Public Property EndDate As Date
        Get
            Return _End
        End Get
        Set(ByVal value As Date)
            _End = value
        End Set
    End Property
    ''' <summary>
    ''' The setter does all data loading for the run: pay grades, jobs, the residents named in the
    ''' given assignments, and the ordered list of detail rows.
    ''' </summary>
    Property JobAssignments() As JobAssignmentsList
        Get
            Return _JobAssignments
        End Get
        Set(ByVal value As JobAssignmentsList)
            Dim jal As JobAssignmentsList = New JobAssignmentsList
            _JobAssignments = value
            _JobPayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, Nothing)
            _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, Nothing, Nothing)
            ' Builds a parenthesised, comma-separated ID list for the resident query; entities 5
            ' and 9 give "(5,9," and the trailing comma is trimmed next, giving "(5,9)".
            Dim sResIDs As String = "("
            For Each ja As JobAssignment In _JobAssignments
                sResIDs = sResIDs & ja.EntityID & ","
            Next
            sResIDs = sResIDs.Remove(sResIDs.Length - 1, 1)
            sResIDs = sResIDs & ")"
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, sResIDs)
            ' This sort sets the order of the detail rows, because the enumerator below is filled
            ' by walking the residents in this order.
            _Residents.ActivateFilter("", "LastName ASC, FirstName ASC, SSNString ASC", DataViewRowState.CurrentRows)
            'Have to load the initial pay periods here instead of on detail_format because
            'someone likes to do "For each  As Financialentity In _Residents"
            'and when Detail_format fires that radio button conracts to something
            'other than what navigates the current list
            _UnpaidPayrollEnumerator = New UnpaidPayrollEnumerator()

            For Each inmate As FinancialEntity In _Residents
                ' Each resident's assignments are reloaded from the database for the current
                ' facility, not taken from the given list, so pairs can be added that
                ' Detail_Format later fails to find in _JobAssignments and hides.
                jal.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
                jal.ActivateFilter("", "DateAssigned ASC", DataViewRowState.CurrentRows)
                For Each assignment As JobAssignment In jal
                    _UnpaidPayrollEnumerator.add(inmate.EntityID, assignment.JobAssignmentID)
                Next
            Next

        End Set
    End Property

    Private _JobAssignments As JobAssignmentsList = New JobAssignmentsList
    Private _JobPayGrades As JobPayGradesList = New JobPayGradesList
    Private _Jobs As ResidentWorkerJobList = New ResidentWorkerJobList
    Private _ResidentID As Int64
    Private _JobAssignmentID As Int64
    Private _UnpaidPayrollEnumerator As UnpaidPayrollEnumerator
    Private _Residents As FinancialEntityList = New FinancialEntityList
    Private _Start As Date
    Private _End As Date
    ''' <summary>
    ''' Running totals are summed across all detail rows and printed in the report footer.
    ''' </summary>
    Dim _TotalPay As Int64 = 0
    Dim _TotalResidents As Int64 = 0
    Private _EntityDays As Hashtable = New Hashtable

    Private _TotalSavings As Int64 = 0
    Private _iPageNumber As Int64 = 0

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
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts footers as they are formatted; ReportStart resets it to 0, so each run starts
        ' again at page 1.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Today().ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' -1 is the marker FetchData sets once the enumerator runs out, so the final call after
        ' end of data prints nothing.
        If _ResidentID = -1 Then
            Me.Detail.Visible = False
            Exit Sub
        End If

        Dim jab As JobAssignment
        Dim iDays As Integer
        Dim iHours As Integer
        Dim iSavingAmount As Integer = 0
        Dim iTotalDaysWorked As Integer = 0
        Dim jpg As JobPayGrade
        Dim rwjb As ResidentWorkerJob
        Dim ent As FinancialEntity


        Dim iTotalPay As Int64 = 0
        jab = _JobAssignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, _JobAssignmentID)
        ' Pairs whose assignment is not in the given list produce a hidden row and do not add to
        ' any total.
        If jab Is Nothing Then
            Me.Detail.Visible = False
            Exit Sub
        End If


        jpg = _JobPayGrades.Find(jab.JobPayGradeID)
        rwjb = _Jobs.Find(jab.JobID)
        ent = _Residents.Find(_ResidentID)

        ' The entry is removed before it is added again at the end of this method, because
        ' Hashtable.Add throws on a key that already exists, and a resident with several
        ' assignments passes through here more than once.
        If _EntityDays.Contains(ent.EntityID) Then
            iTotalDaysWorked = _EntityDays.Item(ent.EntityID)
            _EntityDays.Remove(ent.EntityID)
        End If

        txtID.Text = ent.ResidentIDString
        txtName.Text = ent.Name
        txtJob.Text = rwjb.Name
        txtPayGrade.Text = jpg.Name


        txtStart.Text = jab.StartDateForPayPeriod(_Start).ToShortDateString
        txtEnd.Text = jab.EndDateForPayPeriod(_End).ToShortDateString

        iDays = 0
        iHours = 0
        ' Only one of iDays or iHours is set, depending on how the pay grade measures work.
        Select Case jpg.PayType
            Case JobPayGrade.PayTypes.DaysAssigned, JobPayGrade.PayTypes.MonthsAssigned
                'Just use the assigned days in the period. Entering unpaid worked days is only 
                'for custom jobs.
                iDays = jab.AssignedDaysInPeriod(_Start, _End)
            Case JobPayGrade.PayTypes.DaysWorked
                iDays = jab.UnpaidDaysWorked
            Case JobPayGrade.PayTypes.HoursWorked
                iHours = jab.UnpaidHoursWorked
            Case JobPayGrade.PayTypes.MonthsOverrideable
                ' An UnpaidDaysWorked value of -1 means nothing was entered, so the days assigned
                ' in the period are used instead.
                If jab.UnpaidDaysWorked <> -1 Then
                    iDays = jab.UnpaidDaysWorked
                Else
                    iDays = jab.AssignedDaysInPeriod(_Start, _End, JobAssignments)
                End If
        End Select

        ' Days take priority over hours; 0 days and 6 hours shows "6h", and zero for both leaves
        ' the cell blank.
        If iDays <> 0 Then
            txtDays.Text = CStr(iDays)
        Else
            If iHours <> 0 Then
                txtDays.Text = CStr(iHours) & "h"
            Else
                txtDays.Text = ""
            End If
        End If

        iTotalPay = jab.PayAmount(jpg, _Start, _End, _JobAssignments)
        ' The savings share is taken out of the computed pay, so txtPay shows the net amount; for
        ' example, 1000 with 200 to savings shows 800 and 200.
        If ent.SavingsEnabled Then
            iSavingAmount = ent.SavingsTransferAmount(iTotalPay)
            iTotalPay -= iSavingAmount
        End If

        txtPay.Text = MoneyFormat(iTotalPay)
        lblSaveAmount.Text = MoneyFormat(iSavingAmount)

        _TotalPay += iTotalPay
        _TotalSavings += iSavingAmount
        ' This counts detail rows, so a resident with two assignments in the period is counted
        ' twice.
        _TotalResidents += 1

        Me.Detail.Visible = True
        _EntityDays.Add(ent.EntityID, iTotalDaysWorked)

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' EOF stays False while pairs remain; the ID fields carry the current pair into the
        ' Detail_Format call that follows.
        If _UnpaidPayrollEnumerator.MoveNext Then
            eArgs.EOF = False
            _ResidentID = _UnpaidPayrollEnumerator.ResidentID
            _JobAssignmentID = _UnpaidPayrollEnumerator.JobAssignmentID
        Else
            eArgs.EOF = True
            _ResidentID = -1
            _JobAssignmentID = -1
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        Me.txtTotalResidents.Text = _TotalResidents
        Me.txtTotalPay.Text = MoneyFormat(_TotalPay)
        Me.txtTotalSavings.Text = MoneyFormat(_TotalSavings)
        ' Adding savings back to net pay gives the gross pay; for example, 800 plus 200 gives
        ' 1000.
        Me.lblGrandTotal.Text = MoneyFormat(_TotalPay + _TotalSavings)
    End Sub
End Class
