' Prints a payroll listing from unbound data that the report fetches for itself: FetchData walks
' jobs, then each job's pay grades, then each grade's residents at one location, and yields one
' row per step. Detail_Format prices each resident row from job assignments, non-voided
' transactions and their payroll details, and adds the amounts to shared per-job sums. The group
' and report footers roll those sums into report totals.
' GlobalSettings.UserOptions.PagePerPayGrade chooses between a job-grouped layout with job and
' report totals and a page-per-grade layout with grade totals. Callers set Residents before
' Transactions, and set the other lists and Location1Filter before the report runs.
Imports libLockdown.Globals

Public Class rptGenPayroll
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Members "

    ''' <summary>
    ''' Narrowed in Detail_Format to one job assignment's non-voided rows, and unfiltered again once
    ''' the resident's row is priced.
    ''' </summary>
    Private _Transactions As libLockdown.TransactionList
    Private _Jobs As libLockdown.ResidentWorkerJobList
    ''' <summary>
    ''' The job FetchData is walking. It becomes Nothing only when the job enumerator runs out, so
    ''' the final EOF row carries no job.
    ''' </summary>
    Private _Job As libLockdown.ResidentWorkerJob
    ''' <summary>
    ''' Advanced only by FetchData. The report ends on the call where MoveNext returns False.
    ''' </summary>
    Private _JobEnumerator As libLockdown.ResidentWorkerJobList.ResidentWorkerJobEnumerator
    ''' <summary>
    ''' Filtered twice per grade: by job and grade in FetchData to find the grade's residents, and
    ''' by resident, job and grade in Detail_Format to find one resident's assignments.
    ''' </summary>
    Private _JobAssignments As libLockdown.JobAssignmentsList
    Private _PayGrades As libLockdown.JobPayGradesList
    ''' <summary>
    ''' The grade being walked. FetchData sets it to Nothing on the row that closes a job.
    ''' </summary>
    Private _PayGrade As libLockdown.JobPayGrade
    ''' <summary>
    ''' Nothing between jobs. FetchData reads that as the cue to advance the job enumerator, and
    ''' clears it again once a job's grades run out.
    ''' </summary>
    Private _PayGradeEnumerator As libLockdown.JobPayGradesList.JobPayGradesEnumerator
    ''' <summary>
    ''' Counts the grades fetched. In the job-grouped layout GroupHeader2 takes one back for each
    ''' grade with no residents. In page-per-grade mode a value above 1 puts a page break before the
    ''' grade.
    ''' </summary>
    Private _PayGradeCounter As Integer = 0
    ''' <summary>
    ''' Holds the PayGrades list's own filter and sort. Only the filter is used, because FetchData's
    ''' grade walk supplies its own sort.
    ''' </summary>
    Private _PayGradeDefFilter As String = ""
    Private _PayGradeDefSort As String = ""
    ''' <summary>
    ''' Reloaded by the Transactions setter and filtered once per grade in FetchData.
    ''' </summary>
    Private _Residents As libLockdown.FinancialEntityList
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' Nothing when no grade's residents are being walked. FetchData moves on to the next grade or
    ''' job only while it is Nothing.
    ''' </summary>
    Private _ResidentEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Filtered to one transaction at a time in Detail_Format, and only the first matching row is
    ''' read.
    ''' </summary>
    Private _PayrollDetails As libLockdown.PayrollDetailList
    Private _StartDate As DateTime
    Private _EndDate As DateTime

    ''' <summary>
    ''' The _Job* sums collect per job in the normal layout and per grade in page-per-grade mode. In
    ''' each mode exactly one footer, GroupFooter1 or GroupFooter2, rolls them into the _Rpt* sums
    ''' and zeroes them, so each amount is counted once.
    ''' </summary>
    Private _JobRegPay As Int64 = 0
    Private _JobOTPay As Int64 = 0
    Private _JobBonusPay As Int64 = 0
    Private _JobBonusPayHourly As Int64 = 0
    Private _RptRegPay As Int64 = 0
    Private _RptOTPay As Int64 = 0
    Private _RptBonusPay As Int64 = 0
    Private _RptBonusPayHourly As Int64 = 0
    ''' <summary>
    ''' Set on the row that opens a grade, from the number of residents found there. GroupHeader2
    ''' shows it and, in the job-grouped layout, hides the grade when it is 0.
    ''' </summary>
    Private _ResidentAssignmentCounter As Integer = 0
    ''' <summary>
    ''' Recomputed from the four _Rpt sums at each rollup rather than added to, so it matches their
    ''' total after every footer.
    ''' </summary>
    Private _TotalAmount As Int64
    ''' <summary>
    ''' Used as the right side of a LIKE test on Location1, so any LIKE wildcards in it can match
    ''' many locations.
    ''' </summary>
    Private _Location1Filter As String

    ''' <summary>
    ''' Counts the pages formatted so far. PageFooter_Format bumps it, and PageHeader_Format reads
    ''' it to tell whether this is the first page.
    ''' </summary>
    Private _iPageNumber As Int64 = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#End Region

#Region " Properties "

    Public Property Location1Filter As String
        Get
            Return _Location1Filter
        End Get
        Set(value As String)
            _Location1Filter = value
        End Set
    End Property

    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            _Transactions = Value
            ' This reloads _Residents from the entity IDs in the transactions, so Residents must
            ' be assigned before Transactions.
            _Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityIDList, _Transactions.BuildSecEntityIDList)
        End Set
    End Property

    Public Property PayrollDetails() As libLockdown.PayrollDetailList
        Get
            Return _PayrollDetails
        End Get
        Set(ByVal Value As libLockdown.PayrollDetailList)
            _PayrollDetails = Value
        End Set
    End Property

    Public Property Jobs() As libLockdown.ResidentWorkerJobList
        Get
            Return _Jobs
        End Get
        Set(ByVal Value As libLockdown.ResidentWorkerJobList)
            _Jobs = Value
            ' The job enumerator is taken here, so Jobs must be assigned before the report runs.
            _JobEnumerator = _Jobs.GetLockedEnumerator
        End Set
    End Property
    Public Property JobAssignments() As libLockdown.JobAssignmentsList
        Get
            Return _JobAssignments
        End Get
        Set(ByVal value As libLockdown.JobAssignmentsList)
            _JobAssignments = value
        End Set
    End Property

    Public Property PayGrades() As libLockdown.JobPayGradesList
        Get
            Return _PayGrades
        End Get
        Set(value As libLockdown.JobPayGradesList)
            _PayGrades = value
            ' This captures the list's filter and sort. FetchData joins this filter to each job's
            ' grade filter with AND.
            _PayGrades.GetFilterSettings(_PayGradeDefFilter, _PayGradeDefSort)
        End Set
    End Property

    Public Property Residents() As libLockdown.FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As libLockdown.FinancialEntityList)
            _Residents = Value
        End Set
    End Property
    Public Property StartDate() As DateTime
        Get
            Return _StartDate
        End Get
        Set(value As DateTime)
            _StartDate = value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return _EndDate
        End Get
        Set(value As DateTime)
            _EndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Printed in the report header and, from the second page on, in the page header.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
            ' The subtitle also names the generated document.
            Me.Document.Name = Value
        End Set
    End Property

#End Region

#Region " Designer "

    ''' <summary>
    ''' InitializeComponent builds the sections and controls. The data lists must still be assigned
    ''' through the properties before the report runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The sections are WithEvents so that the Handles clauses below can bind their Format
    ''' handlers. InitializeComponent adds them in header-to-footer order, with GroupHeader1
    ''' breaking on JobFinalized and GroupHeader2 on PayGrade.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblJob As GrapeCity.ActiveReports.SectionReportModel.Label
    Private shHeader As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblIDHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNameHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnHeader1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lnHeader2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblHourBonusHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBasePayHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOvertimeHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommentHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayGrade As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The detail controls from here on are filled per resident in Detail_Format. The GradeTotal,
    ''' JobTotal and ReportTotal labels are filled by GroupFooter2, GroupFooter1 and ReportFooter
    ''' respectively.
    ''' </summary>
    Private lblHourlyBonusPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRegPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOTPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBonusAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRegPayGradeTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOTPayGradeTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusPayGradeTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblGradeTotalTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusPayHourlyGradeTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRegPayJobTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOTPayJobTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusPayJobTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusPayHourlyJobTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRegPayReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOTPayReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusPayReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBonusPayHourlyReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCountReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptGenPayroll))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblJob = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.shHeader = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblIDHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNameHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnHeader1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lnHeader2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblHourBonusHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBasePayHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOvertimeHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommentHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayGrade = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHourlyBonusPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOTPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBonusAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegPayGradeTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOTPayGradeTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayGradeTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblGradeTotalTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayHourlyGradeTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegPayJobTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOTPayJobTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayJobTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayHourlyJobTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegPayReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOTPayReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayHourlyReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCountReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHourBonusHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBasePayHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOvertimeHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommentHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHourlyBonusPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOTPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegPayGradeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOTPayGradeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayGradeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGradeTotalTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayHourlyGradeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegPayJobTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOTPayJobTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayJobTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayHourlyJobTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegPayReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOTPayReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayHourlyReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHourlyBonusPay, Me.txtName, Me.lblID, Me.lblRegPay, Me.lblOTPay, Me.lblTotalPay, Me.txtComment, Me.lblBonusAmount})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7694445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblRegPayReportTotal, Me.lblOTPayReportTotal, Me.lblBonusPayReportTotal, Me.lblTotalReportTotal, Me.lblBonusPayHourlyReportTotal, Me.Line6, Me.TextBox2, Me.Line7, Me.lblCountReportTotal})
        Me.ReportFooter.Height = 0.3958333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.34375!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblJob})
        Me.GroupHeader1.DataField = "JobFinalized"
        Me.GroupHeader1.Height = 0.375!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblRegPayJobTotal, Me.lblOTPayJobTotal, Me.lblBonusPayJobTotal, Me.Line4, Me.lblTotalTotal, Me.lblBonusPayHourlyJobTotal, Me.TextBox1})
        Me.GroupFooter1.Height = 0.4493056!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.shHeader, Me.lblIDHdr, Me.lblNameHdr, Me.lnHeader1, Me.lnHeader2, Me.lblHourBonusHdr, Me.lblBasePayHdr, Me.lblOvertimeHdr, Me.lblTotalHdr, Me.lblCommentHdr, Me.lblBonusHdr, Me.lblPayGrade, Me.lblCount, Me.Label1})
        Me.GroupHeader2.DataField = "PayGrade"
        Me.GroupHeader2.Height = 0.6131945!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblRegPayGradeTotal, Me.lblOTPayGradeTotal, Me.lblBonusPayGradeTotal, Me.Line5, Me.lblGradeTotalTotal, Me.lblBonusPayHourlyGradeTotal})
        Me.GroupFooter2.Height = 0.3222222!
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.8125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.8125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.4375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.4375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5625!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.4375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5625!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5625!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.4375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5625!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.75!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblJob
        '
        Me.lblJob.Height = 0.2!
        Me.lblJob.HyperLink = Nothing
        Me.lblJob.Left = 0.0!
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Style = "font-weight: bold"
        Me.lblJob.Text = "Job"
        Me.lblJob.Top = 0.125!
        Me.lblJob.Width = 3.625!
        '
        'shHeader
        '
        Me.shHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.shHeader.Height = 0.1875!
        Me.shHeader.Left = 0.0625!
        Me.shHeader.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.shHeader.Name = "shHeader"
        Me.shHeader.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shHeader.Top = 0.375!
        Me.shHeader.Width = 8.875!
        '
        'lblIDHdr
        '
        Me.lblIDHdr.Height = 0.2!
        Me.lblIDHdr.HyperLink = Nothing
        Me.lblIDHdr.Left = 0.0625!
        Me.lblIDHdr.Name = "lblIDHdr"
        Me.lblIDHdr.Style = "text-align: left"
        Me.lblIDHdr.Text = "ID"
        Me.lblIDHdr.Top = 0.375!
        Me.lblIDHdr.Width = 1.0!
        '
        'lblNameHdr
        '
        Me.lblNameHdr.Height = 0.2!
        Me.lblNameHdr.HyperLink = Nothing
        Me.lblNameHdr.Left = 1.125!
        Me.lblNameHdr.Name = "lblNameHdr"
        Me.lblNameHdr.Style = ""
        Me.lblNameHdr.Text = "Name"
        Me.lblNameHdr.Top = 0.375!
        Me.lblNameHdr.Width = 1.1875!
        '
        'lnHeader1
        '
        Me.lnHeader1.Height = 0.0!
        Me.lnHeader1.Left = 0.0625!
        Me.lnHeader1.LineWeight = 1.0!
        Me.lnHeader1.Name = "lnHeader1"
        Me.lnHeader1.Top = 0.375!
        Me.lnHeader1.Width = 8.875!
        Me.lnHeader1.X1 = 0.0625!
        Me.lnHeader1.X2 = 8.9375!
        Me.lnHeader1.Y1 = 0.375!
        Me.lnHeader1.Y2 = 0.375!
        '
        'lnHeader2
        '
        Me.lnHeader2.Height = 0.0!
        Me.lnHeader2.Left = 0.0625!
        Me.lnHeader2.LineWeight = 1.0!
        Me.lnHeader2.Name = "lnHeader2"
        Me.lnHeader2.Top = 0.5625!
        Me.lnHeader2.Width = 8.875!
        Me.lnHeader2.X1 = 0.0625!
        Me.lnHeader2.X2 = 8.9375!
        Me.lnHeader2.Y1 = 0.5625!
        Me.lnHeader2.Y2 = 0.5625!
        '
        'lblHourBonusHdr
        '
        Me.lblHourBonusHdr.Height = 0.2!
        Me.lblHourBonusHdr.HyperLink = Nothing
        Me.lblHourBonusHdr.Left = 4.8125!
        Me.lblHourBonusHdr.Name = "lblHourBonusHdr"
        Me.lblHourBonusHdr.Style = "text-align: right"
        Me.lblHourBonusHdr.Text = "Hourly Bonus"
        Me.lblHourBonusHdr.Top = 0.375!
        Me.lblHourBonusHdr.Width = 0.9375!
        '
        'lblBasePayHdr
        '
        Me.lblBasePayHdr.Height = 0.2!
        Me.lblBasePayHdr.HyperLink = Nothing
        Me.lblBasePayHdr.Left = 3.1875!
        Me.lblBasePayHdr.Name = "lblBasePayHdr"
        Me.lblBasePayHdr.Style = "text-align: right"
        Me.lblBasePayHdr.Text = "Base Pay"
        Me.lblBasePayHdr.Top = 0.375!
        Me.lblBasePayHdr.Width = 0.8125!
        '
        'lblOvertimeHdr
        '
        Me.lblOvertimeHdr.Height = 0.2!
        Me.lblOvertimeHdr.HyperLink = Nothing
        Me.lblOvertimeHdr.Left = 4.125!
        Me.lblOvertimeHdr.Name = "lblOvertimeHdr"
        Me.lblOvertimeHdr.Style = "text-align: right"
        Me.lblOvertimeHdr.Text = "Overtime"
        Me.lblOvertimeHdr.Top = 0.375!
        Me.lblOvertimeHdr.Width = 0.625!
        '
        'lblTotalHdr
        '
        Me.lblTotalHdr.Height = 0.2!
        Me.lblTotalHdr.HyperLink = Nothing
        Me.lblTotalHdr.Left = 8.1875!
        Me.lblTotalHdr.Name = "lblTotalHdr"
        Me.lblTotalHdr.Style = "text-align: right"
        Me.lblTotalHdr.Text = "Total"
        Me.lblTotalHdr.Top = 0.375!
        Me.lblTotalHdr.Width = 0.5!
        '
        'lblCommentHdr
        '
        Me.lblCommentHdr.Height = 0.2!
        Me.lblCommentHdr.HyperLink = Nothing
        Me.lblCommentHdr.Left = 5.875!
        Me.lblCommentHdr.Name = "lblCommentHdr"
        Me.lblCommentHdr.Style = "text-align: left"
        Me.lblCommentHdr.Text = "Comment"
        Me.lblCommentHdr.Top = 0.375!
        Me.lblCommentHdr.Width = 1.125!
        '
        'lblBonusHdr
        '
        Me.lblBonusHdr.Height = 0.2!
        Me.lblBonusHdr.HyperLink = Nothing
        Me.lblBonusHdr.Left = 7.3125!
        Me.lblBonusHdr.Name = "lblBonusHdr"
        Me.lblBonusHdr.Style = "text-align: right"
        Me.lblBonusHdr.Text = "Bonus"
        Me.lblBonusHdr.Top = 0.375!
        Me.lblBonusHdr.Width = 0.6875!
        '
        'lblPayGrade
        '
        Me.lblPayGrade.Height = 0.2!
        Me.lblPayGrade.HyperLink = Nothing
        Me.lblPayGrade.Left = 0.5625!
        Me.lblPayGrade.Name = "lblPayGrade"
        Me.lblPayGrade.Style = "font-weight: bold"
        Me.lblPayGrade.Text = "Pay Grade"
        Me.lblPayGrade.Top = 0.125!
        Me.lblPayGrade.Width = 3.3125!
        '
        'lblCount
        '
        Me.lblCount.Height = 0.2!
        Me.lblCount.HyperLink = Nothing
        Me.lblCount.Left = 6.0!
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Style = "text-align: right"
        Me.lblCount.Text = "Count"
        Me.lblCount.Top = 0.125!
        Me.lblCount.Width = 0.875!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Count:"
        Me.Label1.Top = 0.125!
        Me.Label1.Width = 0.875!
        '
        'lblHourlyBonusPay
        '
        Me.lblHourlyBonusPay.Height = 0.2!
        Me.lblHourlyBonusPay.HyperLink = Nothing
        Me.lblHourlyBonusPay.Left = 5.0625!
        Me.lblHourlyBonusPay.Name = "lblHourlyBonusPay"
        Me.lblHourlyBonusPay.Style = "text-align: right; white-space: nowrap"
        Me.lblHourlyBonusPay.Text = "$0.00"
        Me.lblHourlyBonusPay.Top = 0.0!
        Me.lblHourlyBonusPay.Width = 0.6875!
        '
        'txtName
        '
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 1.125!
        Me.txtName.Name = "txtName"
        Me.txtName.Text = "Resident Name"
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 2.1875!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.09375!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: left; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 1.0!
        '
        'lblRegPay
        '
        Me.lblRegPay.Height = 0.2!
        Me.lblRegPay.HyperLink = Nothing
        Me.lblRegPay.Left = 3.312!
        Me.lblRegPay.Name = "lblRegPay"
        Me.lblRegPay.Style = "text-align: right; white-space: nowrap"
        Me.lblRegPay.Text = "$0.00"
        Me.lblRegPay.Top = 0.0!
        Me.lblRegPay.Width = 0.688!
        '
        'lblOTPay
        '
        Me.lblOTPay.Height = 0.2!
        Me.lblOTPay.HyperLink = Nothing
        Me.lblOTPay.Left = 4.0625!
        Me.lblOTPay.Name = "lblOTPay"
        Me.lblOTPay.Style = "text-align: right; white-space: nowrap"
        Me.lblOTPay.Text = "$0.00"
        Me.lblOTPay.Top = 0.0!
        Me.lblOTPay.Width = 0.688!
        '
        'lblTotalPay
        '
        Me.lblTotalPay.Height = 0.2!
        Me.lblTotalPay.HyperLink = Nothing
        Me.lblTotalPay.Left = 8.0!
        Me.lblTotalPay.Name = "lblTotalPay"
        Me.lblTotalPay.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalPay.Text = "$0.00"
        Me.lblTotalPay.Top = 0.0!
        Me.lblTotalPay.Width = 0.6875!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 5.875!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 8.25pt"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 1.4375!
        '
        'lblBonusAmount
        '
        Me.lblBonusAmount.Height = 0.2!
        Me.lblBonusAmount.HyperLink = Nothing
        Me.lblBonusAmount.Left = 7.302083!
        Me.lblBonusAmount.Name = "lblBonusAmount"
        Me.lblBonusAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusAmount.Text = "$0.00"
        Me.lblBonusAmount.Top = 0.0!
        Me.lblBonusAmount.Width = 0.6979167!
        '
        'lblRegPayGradeTotal
        '
        Me.lblRegPayGradeTotal.Height = 0.2!
        Me.lblRegPayGradeTotal.HyperLink = Nothing
        Me.lblRegPayGradeTotal.Left = 3.312!
        Me.lblRegPayGradeTotal.Name = "lblRegPayGradeTotal"
        Me.lblRegPayGradeTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblRegPayGradeTotal.Text = "$0.00"
        Me.lblRegPayGradeTotal.Top = 0.0!
        Me.lblRegPayGradeTotal.Width = 0.688!
        '
        'lblOTPayGradeTotal
        '
        Me.lblOTPayGradeTotal.Height = 0.2!
        Me.lblOTPayGradeTotal.HyperLink = Nothing
        Me.lblOTPayGradeTotal.Left = 4.062!
        Me.lblOTPayGradeTotal.Name = "lblOTPayGradeTotal"
        Me.lblOTPayGradeTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblOTPayGradeTotal.Text = "$0.00"
        Me.lblOTPayGradeTotal.Top = 0.0!
        Me.lblOTPayGradeTotal.Width = 0.688!
        '
        'lblBonusPayGradeTotal
        '
        Me.lblBonusPayGradeTotal.Height = 0.2!
        Me.lblBonusPayGradeTotal.HyperLink = Nothing
        Me.lblBonusPayGradeTotal.Left = 7.327625!
        Me.lblBonusPayGradeTotal.Name = "lblBonusPayGradeTotal"
        Me.lblBonusPayGradeTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusPayGradeTotal.Text = "$0.00"
        Me.lblBonusPayGradeTotal.Top = 0.0!
        Me.lblBonusPayGradeTotal.Width = 0.6723747!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'lblGradeTotalTotal
        '
        Me.lblGradeTotalTotal.Height = 0.2!
        Me.lblGradeTotalTotal.HyperLink = Nothing
        Me.lblGradeTotalTotal.Left = 8.015125!
        Me.lblGradeTotalTotal.Name = "lblGradeTotalTotal"
        Me.lblGradeTotalTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblGradeTotalTotal.Text = "$0.00"
        Me.lblGradeTotalTotal.Top = 0.0!
        Me.lblGradeTotalTotal.Width = 0.6723747!
        '
        'lblBonusPayHourlyGradeTotal
        '
        Me.lblBonusPayHourlyGradeTotal.Height = 0.2!
        Me.lblBonusPayHourlyGradeTotal.HyperLink = Nothing
        Me.lblBonusPayHourlyGradeTotal.Left = 5.062!
        Me.lblBonusPayHourlyGradeTotal.Name = "lblBonusPayHourlyGradeTotal"
        Me.lblBonusPayHourlyGradeTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusPayHourlyGradeTotal.Text = "$0.00"
        Me.lblBonusPayHourlyGradeTotal.Top = 0.0!
        Me.lblBonusPayHourlyGradeTotal.Width = 0.6880002!
        '
        'lblRegPayJobTotal
        '
        Me.lblRegPayJobTotal.Height = 0.2!
        Me.lblRegPayJobTotal.HyperLink = Nothing
        Me.lblRegPayJobTotal.Left = 3.3125!
        Me.lblRegPayJobTotal.Name = "lblRegPayJobTotal"
        Me.lblRegPayJobTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblRegPayJobTotal.Text = "$0.00"
        Me.lblRegPayJobTotal.Top = 0.1875!
        Me.lblRegPayJobTotal.Width = 0.688!
        '
        'lblOTPayJobTotal
        '
        Me.lblOTPayJobTotal.Height = 0.2!
        Me.lblOTPayJobTotal.HyperLink = Nothing
        Me.lblOTPayJobTotal.Left = 4.0625!
        Me.lblOTPayJobTotal.Name = "lblOTPayJobTotal"
        Me.lblOTPayJobTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblOTPayJobTotal.Text = "$0.00"
        Me.lblOTPayJobTotal.Top = 0.1875!
        Me.lblOTPayJobTotal.Width = 0.688!
        '
        'lblBonusPayJobTotal
        '
        Me.lblBonusPayJobTotal.Height = 0.2!
        Me.lblBonusPayJobTotal.HyperLink = Nothing
        Me.lblBonusPayJobTotal.Left = 7.328125!
        Me.lblBonusPayJobTotal.Name = "lblBonusPayJobTotal"
        Me.lblBonusPayJobTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusPayJobTotal.Text = "$0.00"
        Me.lblBonusPayJobTotal.Top = 0.1875!
        Me.lblBonusPayJobTotal.Width = 0.671875!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.063!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.1875!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.063!
        Me.Line4.X2 = 6.375501!
        Me.Line4.Y1 = 0.1875!
        Me.Line4.Y2 = 0.1875!
        '
        'lblTotalTotal
        '
        Me.lblTotalTotal.Height = 0.2!
        Me.lblTotalTotal.HyperLink = Nothing
        Me.lblTotalTotal.Left = 8.015625!
        Me.lblTotalTotal.Name = "lblTotalTotal"
        Me.lblTotalTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTotal.Text = "$0.00"
        Me.lblTotalTotal.Top = 0.1875!
        Me.lblTotalTotal.Width = 0.671875!
        '
        'lblBonusPayHourlyJobTotal
        '
        Me.lblBonusPayHourlyJobTotal.Height = 0.2!
        Me.lblBonusPayHourlyJobTotal.HyperLink = Nothing
        Me.lblBonusPayHourlyJobTotal.Left = 5.0625!
        Me.lblBonusPayHourlyJobTotal.Name = "lblBonusPayHourlyJobTotal"
        Me.lblBonusPayHourlyJobTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusPayHourlyJobTotal.Text = "$0.00"
        Me.lblBonusPayHourlyJobTotal.Top = 0.1875!
        Me.lblBonusPayHourlyJobTotal.Width = 0.688!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 0.125!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "Job Total:"
        Me.TextBox1.Top = 0.1875!
        Me.TextBox1.Width = 2.1875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.5625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.9375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblRegPayReportTotal
        '
        Me.lblRegPayReportTotal.Height = 0.2!
        Me.lblRegPayReportTotal.HyperLink = Nothing
        Me.lblRegPayReportTotal.Left = 3.3125!
        Me.lblRegPayReportTotal.Name = "lblRegPayReportTotal"
        Me.lblRegPayReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblRegPayReportTotal.Text = "$0.00"
        Me.lblRegPayReportTotal.Top = 0.125!
        Me.lblRegPayReportTotal.Width = 0.688!
        '
        'lblOTPayReportTotal
        '
        Me.lblOTPayReportTotal.Height = 0.2!
        Me.lblOTPayReportTotal.HyperLink = Nothing
        Me.lblOTPayReportTotal.Left = 4.0625!
        Me.lblOTPayReportTotal.Name = "lblOTPayReportTotal"
        Me.lblOTPayReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblOTPayReportTotal.Text = "$0.00"
        Me.lblOTPayReportTotal.Top = 0.125!
        Me.lblOTPayReportTotal.Width = 0.688!
        '
        'lblBonusPayReportTotal
        '
        Me.lblBonusPayReportTotal.Height = 0.2!
        Me.lblBonusPayReportTotal.HyperLink = Nothing
        Me.lblBonusPayReportTotal.Left = 7.296875!
        Me.lblBonusPayReportTotal.Name = "lblBonusPayReportTotal"
        Me.lblBonusPayReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusPayReportTotal.Text = "$0.00"
        Me.lblBonusPayReportTotal.Top = 0.125!
        Me.lblBonusPayReportTotal.Width = 0.703125!
        '
        'lblTotalReportTotal
        '
        Me.lblTotalReportTotal.Height = 0.2!
        Me.lblTotalReportTotal.HyperLink = Nothing
        Me.lblTotalReportTotal.Left = 8.010417!
        Me.lblTotalReportTotal.Name = "lblTotalReportTotal"
        Me.lblTotalReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalReportTotal.Text = "$0.00"
        Me.lblTotalReportTotal.Top = 0.125!
        Me.lblTotalReportTotal.Width = 0.677083!
        '
        'lblBonusPayHourlyReportTotal
        '
        Me.lblBonusPayHourlyReportTotal.Height = 0.2!
        Me.lblBonusPayHourlyReportTotal.HyperLink = Nothing
        Me.lblBonusPayHourlyReportTotal.Left = 5.0625!
        Me.lblBonusPayHourlyReportTotal.Name = "lblBonusPayHourlyReportTotal"
        Me.lblBonusPayHourlyReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblBonusPayHourlyReportTotal.Text = "$0.00"
        Me.lblBonusPayHourlyReportTotal.Top = 0.125!
        Me.lblBonusPayHourlyReportTotal.Width = 0.688!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.0625!
        Me.Line6.Width = 8.875!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 8.9375!
        Me.Line6.Y1 = 0.0625!
        Me.Line6.Y2 = 0.0625!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.2!
        Me.TextBox2.Left = 0.125!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = "Report Totals:"
        Me.TextBox2.Top = 0.125!
        Me.TextBox2.Width = 2.1875!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.125!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.09375!
        Me.Line7.Width = 8.75!
        Me.Line7.X1 = 0.125!
        Me.Line7.X2 = 8.875!
        Me.Line7.Y1 = 0.09375!
        Me.Line7.Y2 = 0.09375!
        '
        'lblCountReportTotal
        '
        Me.lblCountReportTotal.Height = 0.2!
        Me.lblCountReportTotal.HyperLink = Nothing
        Me.lblCountReportTotal.Left = 6.0!
        Me.lblCountReportTotal.Name = "lblCountReportTotal"
        Me.lblCountReportTotal.Style = "text-align: right"
        Me.lblCountReportTotal.Text = "Count"
        Me.lblCountReportTotal.Top = 0.125!
        Me.lblCountReportTotal.Width = 0.875!
        '
        'rptGenPayroll
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.979167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" &
            ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHourBonusHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBasePayHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOvertimeHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommentHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHourlyBonusPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOTPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegPayGradeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOTPayGradeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayGradeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGradeTotalTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayHourlyGradeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegPayJobTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOTPayJobTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayJobTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayHourlyJobTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegPayReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOTPayReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayHourlyReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Runs once per page, after that page's header, so the counter bumped here is the number of
    ''' the page being finished.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        ' The total page count is printed by txtPageCount, which follows this text.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the current date in the short date format of the current culture, formatted anew on
        ' each page.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

    End Sub

    ''' <summary>
    ''' Only the page counter is reset here. The layout choice is read from GlobalSettings here and
    ''' again in each section's Format handler.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        _iPageNumber = 0

        ' In page-per-grade mode the job and report footers are shrunk and hidden so they take no
        ' space. Their Format handlers hide them again.
        If GlobalSettings.UserOptions.PagePerPayGrade Then
            GroupFooter1.Height = 0.2F
            GroupFooter1.Visible = False
            ReportFooter.Height = 0.2F
            ReportFooter.Visible = False
        End If

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page counter is bumped in the page footer, so it is 0 only on the first page, where
        ' the report header already shows the title. Once shown, this label stays visible.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label, so the header shows the title alone.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' In page-per-grade mode the grade header carries the job name instead, so this header is
    ''' hidden.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        If GlobalSettings.UserOptions.PagePerPayGrade Then
            GroupHeader1.Visible = False
        End If
        ' _Job is Nothing only after the job enumerator runs out, and the label then keeps its
        ' last text.
        If Not _Job Is Nothing Then
            lblJob.Text = _Job.Name
        End If

    End Sub

    ''' <summary>
    ''' Prices one resident row. Each of the resident's assignments to the current job and grade
    ''' contributes its non-voided transactions, and each transaction adds base, hourly, overtime,
    ''' bonus and hourly bonus pay from its first payroll detail. The row shows these sums and adds
    ''' them to the _Job* sums that the footers read.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim oTransaction As libLockdown.Transaction
        Dim lRegPay As Int64 = 0
        Dim lOTPay As Int64 = 0
        Dim lBonusPay As Int64 = 0
        Dim lBonusPayHourly As Int64 = 0
        Dim lTotalPay As Int64
        Dim sComment As String
        Dim oJobAssignment As libLockdown.JobAssignment

        ' A Nothing resident marks a grade or job boundary row, and the detail is hidden for it.
        ' When _Resident is set, _Job and _PayGrade are set too, since residents are only walked
        ' under a grade.
        If Not _Resident Is Nothing Then

            txtName.Text = _Resident.Name
            lblID.Text = _Resident.ResidentIDString

            ' This is the job and grade filter FetchData used to find the grade's residents,
            ' narrowed to this one resident.
            _JobAssignments.ActivateFilter("EntityId = " & _Resident.EntityID & " AND JobId = " & _Job.ResidentWorkerJobID & " AND JobPaygradeID = " & _PayGrade.PayGradeID, "", DataViewRowState.CurrentRows)

            ' With no matching assignment the row is hidden and no sums change.
            If _JobAssignments.Count > 0 Then

                Detail.Visible = True
                ' A resident with several assignments in the grade gets a single row that sums all
                ' of them.
                For Each oJobAssignment In _JobAssignments

                    ' Voided transactions are left out of every amount.
                    _Transactions.ActivateFilter("JobAssignmentID = " & oJobAssignment.JobAssignmentID & " AND IsVoided = 0", "", DataViewRowState.CurrentRows)

                    For Each oTransaction In _Transactions

                        ' Only the first payroll detail of each transaction is read, so every
                        ' non-voided transaction must have at least one.
                        _PayrollDetails.ActivateFilter("TransactionID = " & oTransaction.TransactionID, "", DataViewRowState.CurrentRows)

                        ' Monthly payroll is handled only in page-per-grade mode. Any other method
                        ' or combination throws.
                        If GlobalSettings.UserOptions.PayrollMethod = libLockdown.Transaction.PayrollType.Daily OrElse (GlobalSettings.UserOptions.PagePerPayGrade AndAlso GlobalSettings.UserOptions.PayrollMethod = libLockdown.Transaction.PayrollType.Monthly) Then

                            ' Under daily payroll, a row paid for exactly 30 days is priced at
                            ' MonthlyRate, and any other day count uses days times daily rate. For
                            ' example, 12 days at a daily rate of 500 give 6000, while 30 days
                            ' give MonthlyRate whatever the daily rate. Under monthly payroll,
                            ' Daily and MonthlyNoOvertime grades use the days formula.
                            If (GlobalSettings.UserOptions.PayrollMethod = libLockdown.Transaction.PayrollType.Daily AndAlso _PayrollDetails.Item(0).DaysPaid <> 30) OrElse (GlobalSettings.UserOptions.PayrollMethod = libLockdown.Transaction.PayrollType.Monthly AndAlso (_PayGrade.PayType = libLockdown.JobPayGrade.PayTypes.DaysAssigned OrElse _PayGrade.PayType = libLockdown.JobPayGrade.PayTypes.MonthsAssigned)) Then
                                lRegPay += _PayrollDetails.Item(0).DaysPaid * _PayrollDetails.Item(0).DailyRate
                            Else 'monthlys
                                ' Under monthly payroll this branch serves grades whose pay type
                                ' is neither DaysAssigned nor MonthsAssigned.
                                lRegPay += _PayrollDetails.Item(0).MonthlyRate
                            End If

                            ' Hourly pay is added on top of the day or month amount. Each product
                            ' is rounded before it is summed, so the row is the sum of rounded
                            ' parts.
                            lRegPay += MoneyRounding((_PayrollDetails.Item(0).HoursPaid * _PayrollDetails.Item(0).HourlyRate))
                        Else
                            Throw New System.NotImplementedException
                        End If

                        ' Comments from all of the resident's transactions are joined with no
                        ' separator. sComment starts as Nothing, which VB concatenation treats as
                        ' empty.
                        sComment &= _PayrollDetails.Item(0).Comment
                        ' Overtime and hourly bonus are rounded per transaction like hourly pay,
                        ' while BonusAmount is added as stored. For example, 2.5 overtime hours at
                        ' a rate of 301 give 752.5 before MoneyRounding.
                        lOTPay += MoneyRounding(_PayrollDetails.Item(0).OTHoursPaid * _PayrollDetails.Item(0).OTHourlyRate)
                        lBonusPay += _PayrollDetails.Item(0).BonusAmount
                        lBonusPayHourly += MoneyRounding(_PayrollDetails.Item(0).BonusHourlyRate * _PayrollDetails.Item(0).BonusHoursPaid)
                        ' Lifting the detail filter here leaves the full list for the next
                        ' transaction's filter.
                        _PayrollDetails.DeactivateFilter()

                    Next

                Next
                ' Each sum is shown through MoneyFormat, the same helper the footers use for their
                ' totals.
                lblRegPay.Text = MoneyFormat(lRegPay)
                lblOTPay.Text = MoneyFormat(lOTPay)
                lblBonusAmount.Text = MoneyFormat(lBonusPay)
                lblHourlyBonusPay.Text = MoneyFormat(lBonusPayHourly)

                ' For example, base 6000, overtime 450, bonus 200 and hourly bonus 0 give a row
                ' total of 6650.
                lTotalPay = lRegPay + lOTPay + lBonusPay + lBonusPayHourly
                lblTotalPay.Text = MoneyFormat(lTotalPay)

                txtComment.Text = sComment

                ' A grade's detail rows format before its footers, so these sums are complete when
                ' GroupFooter2 or GroupFooter1 reads and clears them.
                _JobRegPay += lRegPay
                _JobOTPay += lOTPay
                _JobBonusPay += lBonusPay
                _JobBonusPayHourly += lBonusPayHourly

                ' Lifted once all of the resident's assignments are priced, so the next row
                ' filters the full lists.
                _Transactions.DeactivateFilter()
                _JobAssignments.DeactivateFilter()

            Else
                Detail.Visible = False
            End If
        Else
            ' Rows that close a grade or a job reach here and print nothing.
            Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each call yields one row of a job, pay grade and resident walk. A row with _Resident Nothing
    ''' closes a grade, and a row with _PayGrade Nothing closes a job. Both kinds of row have EOF
    ''' False and print no detail. EOF is True only once the job enumerator runs out.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim oJobAssignment As libLockdown.JobAssignment

        ' This is reset on every row, so the resident count is nonzero only on the row that opens
        ' a grade, which is the row GroupHeader2 formats on.
        _ResidentAssignmentCounter = 0
        eArgs.EOF = False

        ' For example, take one job A whose grade G1 has residents R1 and R2 and whose grade G2
        ' has none. The calls yield A/G1/R1, then A/G1/R2, then A/G1 with no resident, then A/G2
        ' with no resident, then A with no grade, and then EOF.
        If _ResidentEnumerator Is Nothing Then

            If _PayGradeEnumerator Is Nothing Then

                ' A new job is taken only when both inner enumerators are Nothing, which means the
                ' last job's grades and residents are finished.
                If _JobEnumerator.MoveNext Then

                    eArgs.EOF = False
                    _Job = _JobEnumerator.Current()
                    Fields.Item("JobFinalized").Value = _Job.ResidentWorkerJobID

                Else
                    eArgs.EOF = True
                    _Job = Nothing
                End If

                If Not _Job Is Nothing Then
                    ' Grades are walked by name, then grade level. The enumerator is taken while
                    ' the filter is active, and the filter is lifted afterwards.
                    _PayGrades.ActivateFilter("JobID = " & _Job.ResidentWorkerJobID & " AND " & _PayGradeDefFilter, "Name ASC, GradeLevel ASC", DataViewRowState.CurrentRows)
                    _PayGradeEnumerator = _PayGrades.GetLockedEnumerator
                    _PayGrades.DeactivateFilter()
                End If

            End If
        End If

        If _ResidentEnumerator Is Nothing AndAlso Not _Job Is Nothing Then

            ' On the first call for a job, this is the grade enumerator just built above.
            If _PayGradeEnumerator.MoveNext Then

                eArgs.EOF = False
                _PayGrade = _PayGradeEnumerator.Current
                Fields.Item("PayGrade").Value = _PayGrade.PayGradeID
                _PayGradeCounter += 1

            Else

                ' EOF stays False so one more row is read. With _PayGradeEnumerator cleared, the
                ' next call moves on to the next job.
                eArgs.EOF = False
                _PayGrade = Nothing
                _PayGradeEnumerator = Nothing

            End If

            ' A job with no grades reaches here with _PayGrade Nothing, so its only row is the one
            ' that closes it.
            If Not _Job Is Nothing AndAlso Not _PayGrade Is Nothing Then

                'loads the sec entity IDs for all assigned residents in the grade
                Dim sIDs As String = "EntityId = "
                Dim bFirst As Boolean = True

                ' Each assignment adds one equality test on EntityId to an OR chain, so a resident
                ' assigned twice in the grade appears twice in the chain.
                _JobAssignments.ActivateFilter("JobId = " & _Job.ResidentWorkerJobID & " AND JobPayGradeID = " & _PayGrade.PayGradeID, "", DataViewRowState.CurrentRows)

                ' With no assignments no resident enumerator is made, so the grade yields a single
                ' row with _Resident Nothing and a count of 0.
                If _JobAssignments.Count > 0 Then

                    For Each oJobAssignment In _JobAssignments
                        If Not bFirst Then
                            sIDs &= "OR EntityId = "
                        End If
                        sIDs &= oJobAssignment.EntityID
                        bFirst = False
                    Next
                    ' Single quotes in the location are doubled so the value stays one quoted
                    ' literal in the filter expression.
                    _Residents.ActivateFilter("(" & sIDs & ") and Location1 like '" & Replace(_Location1Filter, "'", "''") & "'", "Name ASC", DataViewRowState.CurrentRows)
                    ' As with grades, the enumerator is taken while the filter and the name sort
                    ' are active.
                    _ResidentEnumerator = _Residents.GetLockedEnumerator
                    ' GroupHeader2 shows this count and tests it for an empty grade.
                    _ResidentAssignmentCounter = _Residents.Count
                    _Residents.DeactivateFilter()

                End If

            End If
        End If

        If eArgs.EOF = False Then

            ' A Nothing enumerator here means the grade had no assignments, and it is handled like
            ' one that has run out.
            If Not _ResidentEnumerator Is Nothing AndAlso _ResidentEnumerator.MoveNext Then

                _Resident = _ResidentEnumerator.Current
                eArgs.EOF = False

            Else

                ' Clearing the enumerator lets the next call move on to the next grade.
                _Resident = Nothing
                _ResidentEnumerator = Nothing
                eArgs.EOF = False

            End If

        End If
    End Sub

    ''' <summary>
    ''' In the job-grouped layout this prints the totals that GroupFooter1 rolled up, and nothing is
    ''' rolled up here. The Visible reset undoes the hiding done in ReportStart.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ReportFooter.Visible = True

        If GlobalSettings.UserOptions.PagePerPayGrade = False Then
            lblRegPayReportTotal.Text = MoneyFormat(_RptRegPay)
            lblOTPayReportTotal.Text = MoneyFormat(_RptOTPay)
            lblBonusPayReportTotal.Text = MoneyFormat(_RptBonusPay)
            lblBonusPayHourlyReportTotal.Text = MoneyFormat(_RptBonusPayHourly)
            lblTotalReportTotal.Text = MoneyFormat(_TotalAmount)
            ' This counts grades that showed residents, not residents.
            lblCountReportTotal.Text = _PayGradeCounter
        Else
            ReportFooter.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats once per job, after its last grade, so its sums cover every grade of that job. For
    ''' example, grades that priced at 6650 and 1200 give a job total of 7850, which is also added
    ''' to the report totals.
    ''' </summary>
    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        GroupFooter1.Visible = True

        If GlobalSettings.UserOptions.PagePerPayGrade = False Then
            lblRegPayJobTotal.Text = MoneyFormat(_JobRegPay)
            lblOTPayJobTotal.Text = MoneyFormat(_JobOTPay)
            lblBonusPayJobTotal.Text = MoneyFormat(_JobBonusPay)
            lblBonusPayHourlyJobTotal.Text = MoneyFormat(_JobBonusPayHourly)
            lblTotalTotal.Text = MoneyFormat(_JobRegPay + _JobOTPay + _JobBonusPay + _JobBonusPayHourly)

            ' In the normal layout, report totals grow only here. The job sums must be zeroed
            ' after this, or they would be added again with the next job.
            _RptRegPay += _JobRegPay
            _RptOTPay += _JobOTPay
            _RptBonusPay += _JobBonusPay
            _RptBonusPayHourly += _JobBonusPayHourly
            _TotalAmount = _RptRegPay + _RptOTPay + _RptBonusPay + _RptBonusPayHourly

            _JobRegPay = 0
            _JobOTPay = 0
            _JobBonusPay = 0
            _JobBonusPayHourly = 0
        Else
            GroupFooter1.Visible = False
        End If
    End Sub

    Private Sub rptGenPayroll_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' These unbound fields carry the job and grade IDs that GroupHeader1 and GroupHeader2
        ' break on. FetchData sets them only when a new job or grade starts.
        Fields.Add("JobFinalized")
        Fields.Add("PayGrade")
    End Sub

    ''' <summary>
    ''' Formats when the PayGrade field changes. On the row that opens the grade,
    ''' _ResidentAssignmentCounter still holds that grade's resident count.
    ''' </summary>
    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format
        If Not _PayGrade Is Nothing Then
            If GlobalSettings.UserOptions.PagePerPayGrade Then
                GroupHeader2.Visible = True
                ' The first grade gets no page break before it; every later grade starts a new
                ' page.
                If _PayGradeCounter > 1 Then
                    GroupHeader2.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
                End If
                ' The job name is prefixed here because GroupHeader1 is hidden in this mode.
                lblPayGrade.Text = _Job.Name & " - " & _PayGrade.Name

            Else

                lblPayGrade.Text = _PayGrade.Name
                ' A grade with no residents at the location is hidden and taken off the counter,
                ' so the report footer count equals the grades shown.
                If _ResidentAssignmentCounter = 0 Then
                    GroupHeader2.Visible = False
                    _PayGradeCounter -= 1
                Else
                    GroupHeader2.Visible = True
                End If
            End If
            lblCount.Text = _ResidentAssignmentCounter
        End If
    End Sub

    ''' <summary>
    ''' Formats after a grade's detail rows. In the job-grouped layout it is hidden, and the job
    ''' sums keep growing until GroupFooter1.
    ''' </summary>
    Private Sub GroupFooter2_Format(sender As Object, e As EventArgs) Handles GroupFooter2.Format

        ' A grade's footer is hidden whenever its header was.
        GroupFooter2.Visible = GroupHeader2.Visible
        If GlobalSettings.UserOptions.PagePerPayGrade Then

            lblRegPayGradeTotal.Text = MoneyFormat(_JobRegPay)
            lblOTPayGradeTotal.Text = MoneyFormat(_JobOTPay)
            lblBonusPayGradeTotal.Text = MoneyFormat(_JobBonusPay)
            lblBonusPayHourlyGradeTotal.Text = MoneyFormat(_JobBonusPayHourly)
            ' For example, two residents priced at 6650 and 3000 give a grade total of 9650.
            lblGradeTotalTotal.Text = MoneyFormat(_JobRegPay + _JobOTPay + _JobBonusPay + _JobBonusPayHourly)

            ' In page-per-grade mode this footer, not GroupFooter1, rolls up and clears the sums,
            ' so each grade's footer shows that grade only.
            _RptRegPay += _JobRegPay
            _RptOTPay += _JobOTPay
            _RptBonusPay += _JobBonusPay
            _RptBonusPayHourly += _JobBonusPayHourly
            _TotalAmount = _RptRegPay + _RptOTPay + _RptBonusPay + _RptBonusPayHourly

            _JobRegPay = 0
            _JobOTPay = 0
            _JobBonusPay = 0
            _JobBonusPayHourly = 0

        Else
            GroupFooter2.Visible = False
        End If
    End Sub
#End Region

End Class
