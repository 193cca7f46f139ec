' Builds a per-resident payroll detail report by feeding rows to the report engine by hand. The
' caller assigns the resident, transaction, payroll detail, assignment, pay grade, job and user
' lists through the properties before the report runs. For each resident, FetchData filters the
' transactions and resolves each one's detail, assignment, pay grade and job into shared fields.
' Detail_Format reads those fields, prints the pay columns and adds them to the per-resident sums.
' GroupFooter1_Format prints those sums, adds them to the grand totals and clears them, and
' ReportFooter_Format prints the grand totals. A page counter that advances in the page footer
' decides the page label and whether the page header's title shows.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

''' <summary>
''' Unbound section report: FetchData walks residents and their payroll transactions by hand, and
''' the format events turn each fetched row into a detail line, a per-resident subtotal and the
''' grand totals.
''' </summary>
Public Class rptInmatePayrollDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' FetchData is the only code that advances this enumerator, and FetchData's first fetch calls
    ''' MoveNext on it, so it has to be non-Nothing when the report starts.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Set in the group header and read in the group footer, where _Resident may already point at
    ''' the next resident.
    ''' </summary>
    Private _ResidentFooterName As String = ""
    Private _PayrollTransactions As New TransactionList
    Private _PayrollTransEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Nothing here has two roles. It tells FetchData to move on to the next resident, and it tells
    ''' Detail_Format to hide the row.
    ''' </summary>
    Private _PayrollTransaction As Transaction
    Private _PayrollTransDetails As New TransactionDetailList
    Private _PayrollTransDetail As TransactionDetail
    Private _PayrollDetails As New PayrollDetailList
    Private _PayrollDetail As PayrollDetail
    Private _JobAssignments As New JobAssignmentsList
    Private _JobAssignment As JobAssignment
    Private _JobPayGrades As New JobPayGradesList
    Private _JobPayGrade As JobPayGrade
    Private _Jobs As New ResidentWorkerJobList
    Private _Job As ResidentWorkerJob

    Private _Users As New UserList
    Private _User As User

    ''' <summary>
    ''' Per-resident sums. Detail_Format adds to them, and GroupFooter1_Format empties them after
    ''' copying them into the matching _Total fields.
    ''' </summary>
    Private _ResHours As Double
    Private _ResDays As Double
    Private _ResRegPay As Double
    Private _ResOTPay As Double
    Private _ResBonusHourlyPay As Double
    Private _ResBonusPay As Double
    ''' <summary>
    ''' Grand totals. They start at zero with the report instance, only GroupFooter1_Format adds to
    ''' them, and only ReportFooter_Format reads them.
    ''' </summary>
    Private _TotalHours As Double
    Private _TotalDays As Double
    Private _TotalRegPay As Double
    Private _TotalOTPay As Double
    Private _TotalBonusHourlyPay As Double
    Private _TotalBonusPay As Double


    ''' <summary>
    ''' The default range runs from 1900 up to whatever MaxDayDate returns for the current date.
    ''' </summary>
    Private _StartDate As Date = #1/1/1900#
    Private _EndDate As Date = MaxDayDate(modMisc.DateNow)

    ''' <summary>
    ''' These two strings are passed to GetFilterSettings each time PayGrades is assigned.
    ''' </summary>
    Private _PayGradeDefFilter As String = ""
    Private _PayGradeDefSort As String = ""

    ''' <summary>
    ''' Holds the current page number being printed
    ''' </summary>
    ''' <remarks>Used in PageFooter_Format event</remarks>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' FetchData calls ActivateFilter on this same object for each resident and then enumerates it,
    ''' so the caller's list is the one that gets filtered.
    ''' </summary>
    Public Property Transactions As TransactionList
        Get
            Return _PayrollTransactions
        End Get
        Set(value As TransactionList)
            _PayrollTransactions = value
        End Set
    End Property

    ''' <summary>
    ''' FetchData looks this list up by transaction ID for every fetched transaction. Detail_Format
    ''' reads the match without a Nothing check, so every transaction needs a matching entry.
    ''' </summary>
    Public Property PayrollDetails As PayrollDetailList
        Get
            Return _PayrollDetails
        End Get
        Set(value As PayrollDetailList)
            _PayrollDetails = value
        End Set
    End Property

    Public Property Jobs As ResidentWorkerJobList
        Get
            Return _Jobs
        End Get
        Set(value As ResidentWorkerJobList)
            _Jobs = value
        End Set
    End Property

    ''' <summary>
    ''' Each transaction's JobAssignmentID must be found here, because FetchData uses the result's
    ''' JobPayGradeID at once to find the pay grade.
    ''' </summary>
    Public Property JobAssignments As JobAssignmentsList
        Get
            Return _JobAssignments
        End Get
        Set(value As JobAssignmentsList)
            _JobAssignments = value
        End Set
    End Property

    ''' <summary>
    ''' The pay grade found for a transaction decides two things: which regular-pay formula applies
    ''' and which rate fills the Rate column.
    ''' </summary>
    Public Property PayGrades As JobPayGradesList
        Get
            Return _JobPayGrades
        End Get
        Set(value As JobPayGradesList)
            _JobPayGrades = value
            _JobPayGrades.GetFilterSettings(_PayGradeDefFilter, _PayGradeDefSort)
        End Set
    End Property

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' The enumerator is taken when the list is assigned, so Residents must be set before
            ' the report runs or FetchData has nothing to advance.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Detail_Format searches this list by each transaction's UserID, only to fill the User column.
    ''' </summary>
    Public Property Users As UserList
        Get
            Return _Users
        End Get
        Set(value As UserList)
            _Users = value
        End Set
    End Property

    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get
        Set(value As Date)
            _EndDate = value
        End Set
    End Property

    Private WithEvents lblLocation As Label
    ''' <summary>
    ''' The title prints large in the report header on the first page, and from the second page on
    ''' it also prints in the page header.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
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

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInmatePayrollDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblJob = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOverTimePay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusHourlyPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegularPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalRegularPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOverTimePay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBonusHourlyPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBonusPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOverallPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.shHeader = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lnHeader1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lnHeader2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblInmateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblHoursFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOverTimePayFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusHourlyPayFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBonusPayFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPayFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegularPayFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDaysFtr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOverTimePay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusHourlyPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegularPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalRegularPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOverTimePay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBonusHourlyPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBonusPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOverallPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHoursFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOverTimePayFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusHourlyPayFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBonusPayFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPayFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegularPayFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDaysFtr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblJob, Me.lblUserName, Me.lblReceiptID, Me.lblDate, Me.lblRate, Me.lblHours, Me.lblOverTimePay, Me.lblBonusHourlyPay, Me.lblBonusPay, Me.lblTotalPay, Me.lblRegularPay, Me.lblDays})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'lblJob
        '
        Me.lblJob.Height = 0.2!
        Me.lblJob.HyperLink = Nothing
        Me.lblJob.Left = 0.0625!
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Style = "font-size: 8pt"
        Me.lblJob.Text = "Job 1 - Grade 1"
        Me.lblJob.Top = 0.0!
        Me.lblJob.Width = 2.8125!
        '
        'lblUserName
        '
        Me.lblUserName.Height = 0.2!
        Me.lblUserName.HyperLink = Nothing
        Me.lblUserName.Left = 2.885417!
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Style = "font-size: 8pt"
        Me.lblUserName.Text = "jdoe"
        Me.lblUserName.Top = 0.0!
        Me.lblUserName.Width = 0.625!
        '
        'lblReceiptID
        '
        Me.lblReceiptID.Height = 0.2!
        Me.lblReceiptID.HyperLink = Nothing
        Me.lblReceiptID.Left = 3.510417!
        Me.lblReceiptID.Name = "lblReceiptID"
        Me.lblReceiptID.Style = "font-size: 8pt; text-align: right"
        Me.lblReceiptID.Text = "123546879"
        Me.lblReceiptID.Top = 0.0!
        Me.lblReceiptID.Width = 0.625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 4.135417!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8pt; text-align: right"
        Me.lblDate.Text = "12/12/2222"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.625!
        '
        'lblRate
        '
        Me.lblRate.Height = 0.2!
        Me.lblRate.HyperLink = Nothing
        Me.lblRate.Left = 4.760417!
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Style = "font-size: 8pt; text-align: right"
        Me.lblRate.Text = "$22.22"
        Me.lblRate.Top = 0.0!
        Me.lblRate.Width = 0.4375!
        '
        'lblHours
        '
        Me.lblHours.Height = 0.2!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 5.197917!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "font-size: 8pt; text-align: right"
        Me.lblHours.Text = "1234"
        Me.lblHours.Top = 0.0!
        Me.lblHours.Width = 0.3125!
        '
        'lblOverTimePay
        '
        Me.lblOverTimePay.Height = 0.2!
        Me.lblOverTimePay.HyperLink = Nothing
        Me.lblOverTimePay.Left = 6.4375!
        Me.lblOverTimePay.Name = "lblOverTimePay"
        Me.lblOverTimePay.Style = "font-size: 8pt; text-align: right"
        Me.lblOverTimePay.Text = "$999999.99"
        Me.lblOverTimePay.Top = 0.0!
        Me.lblOverTimePay.Width = 0.625!
        '
        'lblBonusHourlyPay
        '
        Me.lblBonusHourlyPay.Height = 0.2!
        Me.lblBonusHourlyPay.HyperLink = Nothing
        Me.lblBonusHourlyPay.Left = 7.0625!
        Me.lblBonusHourlyPay.Name = "lblBonusHourlyPay"
        Me.lblBonusHourlyPay.Style = "font-size: 8pt; text-align: right"
        Me.lblBonusHourlyPay.Text = "$999999.99"
        Me.lblBonusHourlyPay.Top = 0.0!
        Me.lblBonusHourlyPay.Width = 0.625!
        '
        'lblBonusPay
        '
        Me.lblBonusPay.Height = 0.2!
        Me.lblBonusPay.HyperLink = Nothing
        Me.lblBonusPay.Left = 7.6875!
        Me.lblBonusPay.Name = "lblBonusPay"
        Me.lblBonusPay.Style = "font-size: 8pt; text-align: right"
        Me.lblBonusPay.Text = "$999999.99"
        Me.lblBonusPay.Top = 0.0!
        Me.lblBonusPay.Width = 0.625!
        '
        'lblTotalPay
        '
        Me.lblTotalPay.Height = 0.2!
        Me.lblTotalPay.HyperLink = Nothing
        Me.lblTotalPay.Left = 8.3125!
        Me.lblTotalPay.Name = "lblTotalPay"
        Me.lblTotalPay.Style = "font-size: 8pt; text-align: right"
        Me.lblTotalPay.Text = "$999999.99"
        Me.lblTotalPay.Top = 0.0!
        Me.lblTotalPay.Width = 0.625!
        '
        'lblRegularPay
        '
        Me.lblRegularPay.Height = 0.2!
        Me.lblRegularPay.HyperLink = Nothing
        Me.lblRegularPay.Left = 5.8125!
        Me.lblRegularPay.Name = "lblRegularPay"
        Me.lblRegularPay.Style = "font-size: 8pt; text-align: right"
        Me.lblRegularPay.Text = "$999999.99"
        Me.lblRegularPay.Top = 0.0!
        Me.lblRegularPay.Width = 0.625!
        '
        'lblDays
        '
        Me.lblDays.Height = 0.2!
        Me.lblDays.HyperLink = Nothing
        Me.lblDays.Left = 5.5!
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Style = "font-size: 8pt; text-align: right"
        Me.lblDays.Text = "1234"
        Me.lblDays.Top = 0.0!
        Me.lblDays.Width = 0.3125!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.84375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.6875!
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
        Me.lblTitle.Left = 1.6875!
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
        Me.Shape2.Left = 1.3125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.3125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.4375!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.3125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.4375!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.4375!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.3125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.4375!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalHours, Me.Label21, Me.lblTotalRegularPay, Me.Label23, Me.lblTotalOverTimePay, Me.Label25, Me.lblTotalBonusHourlyPay, Me.Label27, Me.lblTotalBonusPay, Me.Label38, Me.lblTotalOverallPay, Me.Label40, Me.lblTotalDays, Me.Label43})
        Me.ReportFooter.Height = 1.427083!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalHours
        '
        Me.lblTotalHours.Height = 0.1875!
        Me.lblTotalHours.HyperLink = Nothing
        Me.lblTotalHours.Left = 1.375!
        Me.lblTotalHours.Name = "lblTotalHours"
        Me.lblTotalHours.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalHours.Text = "999999"
        Me.lblTotalHours.Top = 0.0625!
        Me.lblTotalHours.Width = 1.125!
        '
        'Label21
        '
        Me.Label21.Height = 0.1875!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0625!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 10pt; font-weight: bold"
        Me.Label21.Text = "Total Hours:"
        Me.Label21.Top = 0.0625!
        Me.Label21.Width = 1.3125!
        '
        'lblTotalRegularPay
        '
        Me.lblTotalRegularPay.Height = 0.1875!
        Me.lblTotalRegularPay.HyperLink = Nothing
        Me.lblTotalRegularPay.Left = 1.375!
        Me.lblTotalRegularPay.Name = "lblTotalRegularPay"
        Me.lblTotalRegularPay.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalRegularPay.Text = "$999999999.99"
        Me.lblTotalRegularPay.Top = 0.4375!
        Me.lblTotalRegularPay.Width = 1.125!
        '
        'Label23
        '
        Me.Label23.Height = 0.1875!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 10pt; font-weight: bold"
        Me.Label23.Text = "Total Regular Pay:"
        Me.Label23.Top = 0.4375!
        Me.Label23.Width = 1.3125!
        '
        'lblTotalOverTimePay
        '
        Me.lblTotalOverTimePay.Height = 0.1875!
        Me.lblTotalOverTimePay.HyperLink = Nothing
        Me.lblTotalOverTimePay.Left = 1.375!
        Me.lblTotalOverTimePay.Name = "lblTotalOverTimePay"
        Me.lblTotalOverTimePay.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalOverTimePay.Text = "$999999999.99"
        Me.lblTotalOverTimePay.Top = 0.625!
        Me.lblTotalOverTimePay.Width = 1.125!
        '
        'Label25
        '
        Me.Label25.Height = 0.1875!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.0625!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 10pt; font-weight: bold"
        Me.Label25.Text = "Total OT Pay:"
        Me.Label25.Top = 0.625!
        Me.Label25.Width = 1.3125!
        '
        'lblTotalBonusHourlyPay
        '
        Me.lblTotalBonusHourlyPay.Height = 0.1875!
        Me.lblTotalBonusHourlyPay.HyperLink = Nothing
        Me.lblTotalBonusHourlyPay.Left = 1.375!
        Me.lblTotalBonusHourlyPay.Name = "lblTotalBonusHourlyPay"
        Me.lblTotalBonusHourlyPay.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalBonusHourlyPay.Text = "$999999999.99"
        Me.lblTotalBonusHourlyPay.Top = 0.8125!
        Me.lblTotalBonusHourlyPay.Width = 1.125!
        '
        'Label27
        '
        Me.Label27.Height = 0.1875!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.0625!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-size: 10pt; font-weight: bold"
        Me.Label27.Text = "Total Bonus Hrly:"
        Me.Label27.Top = 0.8125!
        Me.Label27.Width = 1.3125!
        '
        'lblTotalBonusPay
        '
        Me.lblTotalBonusPay.Height = 0.1875!
        Me.lblTotalBonusPay.HyperLink = Nothing
        Me.lblTotalBonusPay.Left = 1.375!
        Me.lblTotalBonusPay.Name = "lblTotalBonusPay"
        Me.lblTotalBonusPay.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalBonusPay.Text = "$999999999.99"
        Me.lblTotalBonusPay.Top = 1.0!
        Me.lblTotalBonusPay.Width = 1.125!
        '
        'Label38
        '
        Me.Label38.Height = 0.1875!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 0.0625!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-size: 10pt; font-weight: bold"
        Me.Label38.Text = "Total Bonus Pay:"
        Me.Label38.Top = 1.0!
        Me.Label38.Width = 1.3125!
        '
        'lblTotalOverallPay
        '
        Me.lblTotalOverallPay.Height = 0.1875!
        Me.lblTotalOverallPay.HyperLink = Nothing
        Me.lblTotalOverallPay.Left = 1.375!
        Me.lblTotalOverallPay.Name = "lblTotalOverallPay"
        Me.lblTotalOverallPay.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalOverallPay.Text = "$999999999.99"
        Me.lblTotalOverallPay.Top = 1.1875!
        Me.lblTotalOverallPay.Width = 1.125!
        '
        'Label40
        '
        Me.Label40.Height = 0.1875!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 0.0625!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 10pt; font-weight: bold"
        Me.Label40.Text = "Overall Total Pay:"
        Me.Label40.Top = 1.1875!
        Me.Label40.Width = 1.3125!
        '
        'lblTotalDays
        '
        Me.lblTotalDays.Height = 0.1875!
        Me.lblTotalDays.HyperLink = Nothing
        Me.lblTotalDays.Left = 1.375!
        Me.lblTotalDays.Name = "lblTotalDays"
        Me.lblTotalDays.Style = "font-size: 10pt; font-weight: bold; text-align: right"
        Me.lblTotalDays.Text = "999999"
        Me.lblTotalDays.Top = 0.25!
        Me.lblTotalDays.Width = 1.125!
        '
        'Label43
        '
        Me.Label43.Height = 0.1875!
        Me.Label43.HyperLink = Nothing
        Me.Label43.Left = 0.0625!
        Me.Label43.Name = "Label43"
        Me.Label43.Style = "font-size: 10pt; font-weight: bold"
        Me.Label43.Text = "Total Days:"
        Me.Label43.Top = 0.25!
        Me.Label43.Width = 1.3125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.shHeader, Me.lnHeader1, Me.lnHeader2, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label16, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label41})
        Me.PageHeader.Height = 0.6756945!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.6875!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0625!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'shHeader
        '
        Me.shHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.shHeader.Height = 0.1875!
        Me.shHeader.Left = 0.0625!
        Me.shHeader.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.shHeader.Name = "shHeader"
        Me.shHeader.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.shHeader.Top = 0.4375!
        Me.shHeader.Width = 8.875!
        '
        'lnHeader1
        '
        Me.lnHeader1.Height = 0.0!
        Me.lnHeader1.Left = 0.0625!
        Me.lnHeader1.LineWeight = 1.0!
        Me.lnHeader1.Name = "lnHeader1"
        Me.lnHeader1.Top = 0.4375!
        Me.lnHeader1.Width = 8.875!
        Me.lnHeader1.X1 = 0.0625!
        Me.lnHeader1.X2 = 8.9375!
        Me.lnHeader1.Y1 = 0.4375!
        Me.lnHeader1.Y2 = 0.4375!
        '
        'lnHeader2
        '
        Me.lnHeader2.Height = 0.0!
        Me.lnHeader2.Left = 0.0625!
        Me.lnHeader2.LineWeight = 1.0!
        Me.lnHeader2.Name = "lnHeader2"
        Me.lnHeader2.Top = 0.625!
        Me.lnHeader2.Width = 8.875!
        Me.lnHeader2.X1 = 0.0625!
        Me.lnHeader2.X2 = 8.9375!
        Me.lnHeader2.Y1 = 0.625!
        Me.lnHeader2.Y2 = 0.625!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.0625!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 8pt"
        Me.Label9.Text = "Job"
        Me.Label9.Top = 0.4375!
        Me.Label9.Width = 2.8125!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.875!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 8pt"
        Me.Label10.Text = "User"
        Me.Label10.Top = 0.4375!
        Me.Label10.Width = 0.625!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.5!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 8pt; text-align: right"
        Me.Label11.Text = "Receipt"
        Me.Label11.Top = 0.4375!
        Me.Label11.Width = 0.6875!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.1875!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 8pt; text-align: right"
        Me.Label12.Text = "Date"
        Me.Label12.Top = 0.4375!
        Me.Label12.Width = 0.5!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.6875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 8pt; text-align: right"
        Me.Label13.Text = "Rate"
        Me.Label13.Top = 0.4375!
        Me.Label13.Width = 0.4375!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 5.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 8pt; text-align: right"
        Me.Label14.Text = "Hours"
        Me.Label14.Top = 0.4375!
        Me.Label14.Width = 0.375!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.8125!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 8pt; text-align: right"
        Me.Label16.Text = "Regular"
        Me.Label16.Top = 0.4375!
        Me.Label16.Width = 0.625!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 6.4375!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "font-size: 8pt; text-align: right"
        Me.Label32.Text = "Over Time"
        Me.Label32.Top = 0.4375!
        Me.Label32.Width = 0.625!
        '
        'Label33
        '
        Me.Label33.Height = 0.2!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 7.0625!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 8pt; text-align: right"
        Me.Label33.Text = "Bonus Hrly"
        Me.Label33.Top = 0.4375!
        Me.Label33.Width = 0.625!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 7.6875!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 8pt; text-align: right"
        Me.Label34.Text = "Bonus"
        Me.Label34.Top = 0.4375!
        Me.Label34.Width = 0.625!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 8.3125!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 8pt; text-align: right"
        Me.Label35.Text = "Total"
        Me.Label35.Top = 0.4375!
        Me.Label35.Width = 0.625!
        '
        'Label41
        '
        Me.Label41.Height = 0.2!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 5.5!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-size: 8pt; text-align: right"
        Me.Label41.Text = "Days"
        Me.Label41.Top = 0.4375!
        Me.Label41.Width = 0.313!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.3125!
        Me.PageFooter.Name = "PageFooter"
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
        Me.txtPageCount.Text = Nothing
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblInmateHDR, Me.lblLocation})
        Me.GroupHeader1.DataField = "EntityID"
        Me.GroupHeader1.Height = 0.3020833!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblInmateHDR
        '
        Me.lblInmateHDR.Height = 0.1875!
        Me.lblInmateHDR.HyperLink = Nothing
        Me.lblInmateHDR.Left = 0.0625!
        Me.lblInmateHDR.Name = "lblInmateHDR"
        Me.lblInmateHDR.Style = "font-size: 8pt; font-weight: bold"
        Me.lblInmateHDR.Text = "Job 1 - Grade 1"
        Me.lblInmateHDR.Top = 0.0625!
        Me.lblInmateHDR.Width = 2.9375!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label19, Me.lblInmateFTR, Me.Line2, Me.lblHoursFTR, Me.lblOverTimePayFTR, Me.lblBonusHourlyPayFTR, Me.lblBonusPayFTR, Me.lblTotalPayFTR, Me.lblRegularPayFTR, Me.lblDaysFtr})
        Me.GroupFooter1.Height = 0.2909722!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label19
        '
        Me.Label19.Height = 0.1875!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.0625!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 8pt; font-weight: bold"
        Me.Label19.Text = "Total"
        Me.Label19.Top = 0.0625!
        Me.Label19.Width = 0.375!
        '
        'lblInmateFTR
        '
        Me.lblInmateFTR.Height = 0.1875!
        Me.lblInmateFTR.HyperLink = Nothing
        Me.lblInmateFTR.Left = 0.4375!
        Me.lblInmateFTR.Name = "lblInmateFTR"
        Me.lblInmateFTR.Style = "font-size: 8pt; font-weight: bold"
        Me.lblInmateFTR.Text = "Job 1 - Grade 1"
        Me.lblInmateFTR.Top = 0.0625!
        Me.lblInmateFTR.Width = 2.9375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0625!
        Me.Line2.Width = 8.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.9375!
        Me.Line2.Y1 = 0.0625!
        Me.Line2.Y2 = 0.0625!
        '
        'lblHoursFTR
        '
        Me.lblHoursFTR.Height = 0.2!
        Me.lblHoursFTR.HyperLink = Nothing
        Me.lblHoursFTR.Left = 5.1875!
        Me.lblHoursFTR.Name = "lblHoursFTR"
        Me.lblHoursFTR.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblHoursFTR.Text = "1234"
        Me.lblHoursFTR.Top = 0.0625!
        Me.lblHoursFTR.Width = 0.313!
        '
        'lblOverTimePayFTR
        '
        Me.lblOverTimePayFTR.Height = 0.2!
        Me.lblOverTimePayFTR.HyperLink = Nothing
        Me.lblOverTimePayFTR.Left = 6.4375!
        Me.lblOverTimePayFTR.Name = "lblOverTimePayFTR"
        Me.lblOverTimePayFTR.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblOverTimePayFTR.Text = "$999999.99"
        Me.lblOverTimePayFTR.Top = 0.0625!
        Me.lblOverTimePayFTR.Width = 0.625!
        '
        'lblBonusHourlyPayFTR
        '
        Me.lblBonusHourlyPayFTR.Height = 0.2!
        Me.lblBonusHourlyPayFTR.HyperLink = Nothing
        Me.lblBonusHourlyPayFTR.Left = 7.0625!
        Me.lblBonusHourlyPayFTR.Name = "lblBonusHourlyPayFTR"
        Me.lblBonusHourlyPayFTR.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblBonusHourlyPayFTR.Text = "$999999.99"
        Me.lblBonusHourlyPayFTR.Top = 0.0625!
        Me.lblBonusHourlyPayFTR.Width = 0.625!
        '
        'lblBonusPayFTR
        '
        Me.lblBonusPayFTR.Height = 0.2!
        Me.lblBonusPayFTR.HyperLink = Nothing
        Me.lblBonusPayFTR.Left = 7.6875!
        Me.lblBonusPayFTR.Name = "lblBonusPayFTR"
        Me.lblBonusPayFTR.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblBonusPayFTR.Text = "$999999.99"
        Me.lblBonusPayFTR.Top = 0.0625!
        Me.lblBonusPayFTR.Width = 0.625!
        '
        'lblTotalPayFTR
        '
        Me.lblTotalPayFTR.Height = 0.2!
        Me.lblTotalPayFTR.HyperLink = Nothing
        Me.lblTotalPayFTR.Left = 8.3125!
        Me.lblTotalPayFTR.Name = "lblTotalPayFTR"
        Me.lblTotalPayFTR.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblTotalPayFTR.Text = "$999999.99"
        Me.lblTotalPayFTR.Top = 0.0625!
        Me.lblTotalPayFTR.Width = 0.625!
        '
        'lblRegularPayFTR
        '
        Me.lblRegularPayFTR.Height = 0.2!
        Me.lblRegularPayFTR.HyperLink = Nothing
        Me.lblRegularPayFTR.Left = 5.8125!
        Me.lblRegularPayFTR.Name = "lblRegularPayFTR"
        Me.lblRegularPayFTR.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblRegularPayFTR.Text = "$999999.99"
        Me.lblRegularPayFTR.Top = 0.0625!
        Me.lblRegularPayFTR.Width = 0.625!
        '
        'lblDaysFtr
        '
        Me.lblDaysFtr.Height = 0.2!
        Me.lblDaysFtr.HyperLink = Nothing
        Me.lblDaysFtr.Left = 5.5!
        Me.lblDaysFtr.Name = "lblDaysFtr"
        Me.lblDaysFtr.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblDaysFtr.Text = "1234"
        Me.lblDaysFtr.Top = 0.0625!
        Me.lblDaysFtr.Width = 0.313!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.1875!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 3.0!
        Me.lblLocation.Name = "Label1"
        Me.lblLocation.Style = "font-size: 8pt; font-weight: bold"
        Me.lblLocation.Text = "Location: A1 B2 North"
        Me.lblLocation.Top = 0.062!
        Me.lblLocation.Width = 2.8225!
        '
        'rptInmatePayrollDetails
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.979!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" &
            ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOverTimePay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusHourlyPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegularPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalRegularPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOverTimePay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBonusHourlyPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBonusPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOverallPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHoursFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOverTimePayFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusHourlyPayFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBonusPayFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPayFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegularPayFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDaysFtr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#Region "Properties"


#End Region

#Region "Private Methods"
#Region "PageFooter Events"


    ''' <summary>
    ''' This counter is the only source of page numbers. It advances once per page footer, so the
    ''' page header on the same page still sees the previous page's count.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        modPrinting.ReportFooterSettings(lblSiteName)
        ' The total page count comes from txtPageCount, a PageCount summary placed after this
        ' text.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date is taken when each footer formats, not when the report is built.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

#End Region

#Region "Report"
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Reset so that running the report again numbers its pages from 1.
        _iPageNumber = 0

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

#End Region

#Region "Page Header Events"

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The page number is counted in the page footer, so it is still 0 while the first page
        ' header formats. The per-page title therefore appears only from page 2 on, below the
        ' report header's large title.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

#End Region

#Region "Report Header Events"

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' An empty subtitle keeps the label hidden, so the designer placeholder text never prints.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

#End Region

#Region "Detail Events"

    ''' <summary>
    ''' Prints one transaction's line and adds it to the resident sums. It relies on FetchData
    ''' having set _PayrollDetail, _JobPayGrade and _Job for the same transaction just before.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Hidden for the empty row that closes each resident.
        Me.Detail.Visible = False
        If _PayrollTransaction IsNot Nothing Then
            Me.Detail.Visible = True

            Dim dRegularPay As Double = 0
            Dim dOTPay As Double = 0
            Dim dBonusHourlyPay As Double = 0
            Dim dBonusPay As Double = 0
            Dim dHours As Double = 0

            Dim dDays As Double = 0
            ' Regular pay is days times daily rate when DaysPaid is exactly 30, when payroll is
            ' weekly, or when monthly-by-day payroll meets a daily pay type. Any other case pays
            ' the flat monthly rate. Example: 12 days at 1.50 gives 18.00.
            If _PayrollDetail.DaysPaid = 30 OrElse GlobalSettings.UserOptions.PayrollMethod("") = Transaction.PayrollType.Weekly OrElse (GlobalSettings.UserOptions.PayrollMethod("") = Transaction.PayrollType.MonthlyByDay AndAlso (_JobPayGrade.PayType = JobPayGrade.PayTypes.DaysAssigned OrElse _JobPayGrade.PayType = JobPayGrade.PayTypes.DaysWorked)) Then
                ' For example, DaysPaid 30 with DailyRate 1.50 gives 45.00, whatever the payroll
                ' method is.
                dRegularPay += _PayrollDetail.DaysPaid * _PayrollDetail.DailyRate
            Else
                dRegularPay += _PayrollDetail.MonthlyRate
            End If
            ' Each hourly product is rounded per entry before it is added, so the subtotal equals
            ' the sum of the printed rows.
            dRegularPay += MoneyRounding(_PayrollDetail.HoursPaid * _PayrollDetail.HourlyRate)
            ' For example, 2.5 overtime hours at 1.20 gives 3.00 after MoneyRounding.
            dOTPay += MoneyRounding(_PayrollDetail.OTHoursPaid * _PayrollDetail.OTHourlyRate)

            ' The flat bonus amount is added as stored, with no rounding step, unlike the three
            ' hourly products.
            dBonusPay += _PayrollDetail.BonusAmount
            dBonusHourlyPay += MoneyRounding(_PayrollDetail.BonusHourlyRate * _PayrollDetail.BonusHoursPaid)

            'Populate Detail Section
            dHours += _PayrollDetail.HoursPaid + _PayrollDetail.OTHoursPaid + _PayrollDetail.BonusHoursPaid
            ' The hours column adds regular, overtime and bonus hours together. Days are shown as
            ' paid.
            dDays = _PayrollDetail.DaysPaid

            ' Both _Job and _JobPayGrade are dereferenced here, so the lookup chain in FetchData
            ' must have found them.
            Me.lblJob.Text = _Job.Name & " - " & _JobPayGrade.Name
            ' If no user matches, the null-conditional lookup and If(,) leave the column empty
            ' instead of failing.
            Me.lblUserName.Text = If(_Users.Find(_PayrollTransaction.UserID)?.UserName, "")
            Me.lblReceiptID.Text = _PayrollTransaction.TransactionID
            Me.lblDate.Text = _PayrollTransaction.DatePosted.ToShortDateString

            Dim dRate As Double = 0
            ' The rate shown depends only on the pay grade's type. An unmatched type or a zero
            ' rate leaves the column blank.
            Select Case _JobPayGrade.PayType
                Case JobPayGrade.PayTypes.BonusOnly
                    dRate = _JobPayGrade.PayRateBonusHourly
                Case JobPayGrade.PayTypes.DaysAssigned
                    dRate = _JobPayGrade.PayRateDaily
                Case JobPayGrade.PayTypes.DaysWorked
                    dRate = _JobPayGrade.PayRateDaily
                Case JobPayGrade.PayTypes.HoursWorked
                    dRate = _JobPayGrade.PayRateHourly
                Case JobPayGrade.PayTypes.MonthsAssigned
                    dRate = _JobPayGrade.PayRateMonthly
                Case JobPayGrade.PayTypes.MonthsOverrideable
                    dRate = _JobPayGrade.PayRateMonthly
            End Select

            If dRate > 0 Then
                Me.lblRate.Text = MoneyFormat(dRate)
            Else
                Me.lblRate.Text = ""
            End If

            ' Hours and days are Doubles turned into text by Visual Basic's implicit conversion,
            ' so they print without money or fixed-decimal formatting, for example 7.5.
            Me.lblHours.Text = dHours
            Me.lblDays.Text = dDays

            Me.lblRegularPay.Text = MoneyFormat(dRegularPay)
            Me.lblOverTimePay.Text = MoneyFormat(dOTPay)
            Me.lblBonusHourlyPay.Text = MoneyFormat(dBonusHourlyPay)
            Me.lblBonusPay.Text = MoneyFormat(dBonusPay)
            ' The total is the sum of the four printed amounts. For example, 18.00 + 3.00 + 2.50 +
            ' 5.00 gives 28.50.
            Me.lblTotalPay.Text = MoneyFormat(dRegularPay + dOTPay + dBonusHourlyPay + dBonusPay)

            ' These per-resident sums are printed and cleared in GroupFooter1_Format.
            _ResHours += dHours
            _ResDays += dDays
            _ResRegPay += dRegularPay
            _ResOTPay += dOTPay
            _ResBonusHourlyPay += dBonusHourlyPay
            _ResBonusPay += dBonusPay
        End If


    End Sub


#End Region

    ''' <summary>
    ''' Works as a small state machine. With no current transaction it moves to the next resident.
    ''' Otherwise it moves to that resident's next transaction. A resident with no transactions
    ''' still produces one row, so their header and a zero subtotal still print.
    ''' </summary>
    Private Sub rptInmatePayrollDetails_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _PayrollTransaction Is Nothing Then
            ' MoveNext returning False means the resident list is exhausted. This branch is the
            ' only place EOF is set to True, so it is the only way the report ends.
            If _ResidentEnumerator.MoveNext Then
                eArgs.EOF = False
                _Resident = _ResidentEnumerator.Current
                ' GroupHeader1 groups on this field, so changing it here is what starts a new
                ' resident group.
                Me.Fields("EntityID").Value = _Resident.EntityID
                ' Only this resident's transactions, oldest first.
                _PayrollTransactions.ActivateFilter("SecEntityID=" & _Resident.EntityID, "DatePosted ASC", DataViewRowState.CurrentRows)
                ' The enumerator is taken after the filter is applied, so it walks only this
                ' resident's rows, in date order.
                _PayrollTransEnumerator = _PayrollTransactions.GetEnumerator
            Else
                eArgs.EOF = True
                _Resident = Nothing
                _PayrollTransaction = Nothing
            End If
        End If

        If _Resident IsNot Nothing Then
            ' On a resident's first fetch this moves to the first transaction. If the resident has
            ' none, the Else branch returns the empty closing row at once.
            If _PayrollTransEnumerator.MoveNext Then
                eArgs.EOF = False
                _PayrollTransaction = _PayrollTransEnumerator.Current
                ' Each row needs the chain transaction, assignment, pay grade, job, because
                ' Detail_Format reads all of them.
                _PayrollDetail = _PayrollDetails.Find(PayrollDetailList.FindEnum.ByTransactionID, _PayrollTransaction.TransactionID)
                _PayrollTransDetail = _PayrollTransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _PayrollTransaction.TransactionID)
                _JobAssignment = _JobAssignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, _PayrollTransaction.JobAssignmentID)
                ' Each lookup feeds the next. The assignment and then the pay grade must be found,
                ' or the member access on the following line cannot proceed.
                _JobPayGrade = _JobPayGrades.Find(_JobAssignment.JobPayGradeID)
                _Job = _Jobs.Find(_JobPayGrade.JobID)
            Else
                ' After the last transaction, one more row with no transaction is returned instead
                ' of EOF. Detail_Format hides it, and the next fetch sees Nothing and moves to the
                ' next resident.
                eArgs.EOF = False
                _PayrollTransaction = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' _Resident is Nothing only after FetchData has reached the end of the residents. In that case
    ''' the header is hidden, and GroupFooter1_Format copies that visibility.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If _Resident IsNot Nothing Then
            lblInmateHDR.Text = _Resident.ResidentIDString & " - " & _Resident.Name
            ' Kept for the footer, because the footer may format after FetchData has moved on.
            _ResidentFooterName = _Resident.ResidentIDString & " - " & _Resident.Name
            ' The location is printed only in the header, never in the footer.
            lblLocation.Text = "Location: " & _Resident.DisplayLocation
        Else
            Me.GroupHeader1.Visible = False
        End If

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' The footer is hidden and shown together with its header.
        Me.GroupFooter1.Visible = Me.GroupHeader1.Visible

        lblInmateFTR.Text = _ResidentFooterName
        ' The empty closing row adds nothing to these sums. A resident with no transactions
        ' therefore shows a footer of zeros.
        lblHoursFTR.Text = _ResHours
        lblDaysFtr.Text = _ResDays
        lblRegularPayFTR.Text = MoneyFormat(_ResRegPay)
        lblOverTimePayFTR.Text = MoneyFormat(_ResOTPay)
        lblBonusHourlyPayFTR.Text = MoneyFormat(_ResBonusHourlyPay)
        lblBonusPayFTR.Text = MoneyFormat(_ResBonusPay)
        lblTotalPayFTR.Text = MoneyFormat(_ResRegPay + _ResOTPay + _ResBonusHourlyPay + _ResBonusPay)

        ' The resident sums must be added to the grand totals before they are cleared below, or
        ' the report footer loses them.
        _TotalHours += _ResHours
        _TotalDays += _ResDays
        _TotalRegPay += _ResRegPay
        _TotalOTPay += _ResOTPay
        _TotalBonusHourlyPay += _ResBonusHourlyPay
        _TotalBonusPay += _ResBonusPay

        ' Clearing here is what makes the next resident's subtotal start from zero rather than
        ' running on.
        _ResHours = 0
        _ResDays = 0
        _ResRegPay = 0
        _ResBonusPay = 0
        _ResOTPay = 0
        _ResBonusHourlyPay = 0
    End Sub

    ''' <summary>
    ''' This runs after the last group footer, so every resident's sums are already in the totals.
    ''' The overall figure adds the same four pay columns as each detail line and footer.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalHours.Text = _TotalHours
        lblTotalDays.Text = _TotalDays
        lblTotalRegularPay.Text = MoneyFormat(_TotalRegPay)
        lblTotalOverTimePay.Text = MoneyFormat(_TotalOTPay)
        lblTotalBonusHourlyPay.Text = MoneyFormat(_TotalBonusHourlyPay)
        lblTotalBonusPay.Text = MoneyFormat(_TotalBonusPay)
        lblTotalOverallPay.Text = MoneyFormat(_TotalRegPay + _TotalOTPay + _TotalBonusHourlyPay + _TotalBonusPay)
    End Sub

    Private Sub rptInmatePayrollDetails_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' This field carries the value GroupHeader1 groups on. It must exist before FetchData
        ' assigns it.
        Me.Fields.Add("EntityID")
    End Sub

#End Region

    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses on the Format methods bind
    ''' to the instances InitializeComponent creates and adds to Sections.
    ''' </summary>
    Private WithEvents ReportHeader As ReportHeader
    Private WithEvents PageHeader As PageHeader
    Private WithEvents GroupHeader1 As GroupHeader
    Private WithEvents Detail As Detail
    Private WithEvents GroupFooter1 As GroupFooter
    Private WithEvents PageFooter As PageFooter
    Private WithEvents ReportFooter As ReportFooter
    Private lblSubTitle As Label
    Private lblTitle As Label
    Private Shape2 As Shape
    Private Shape3 As Shape
    Private Shape4 As Shape
    Private Shape5 As Shape
    Private Shape8 As Shape
    Private Shape11 As Shape
    Private Shape12 As Shape
    Private Shape13 As Shape
    Private Shape1 As Shape
    Private lblTitlePerPage As Label
    Private shHeader As Shape
    Private lnHeader1 As Line
    Private lnHeader2 As Line
    Private Label9 As Label
    Private Label10 As Label
    Private Label11 As Label
    Private Label12 As Label
    Private Label13 As Label
    Private Label14 As Label
    Private Label16 As Label
    Private Label32 As Label
    Private Label33 As Label
    Private Label34 As Label
    Private Label35 As Label
    Private Label41 As Label
    Private lblInmateHDR As Label
    Private lblJob As Label
    Private lblUserName As Label
    Private lblReceiptID As Label
    Private lblDate As Label
    Private lblRate As Label
    Private lblHours As Label
    Private lblOverTimePay As Label
    Private lblBonusHourlyPay As Label
    Private lblBonusPay As Label
    Private lblTotalPay As Label
    Private lblRegularPay As Label
    Private lblDays As Label
    Private Label19 As Label
    Private lblInmateFTR As Label
    Private Line2 As Line
    Private lblHoursFTR As Label
    Private lblOverTimePayFTR As Label
    Private lblBonusHourlyPayFTR As Label
    Private lblBonusPayFTR As Label
    Private lblTotalPayFTR As Label
    Private lblRegularPayFTR As Label
    Private lblDaysFtr As Label
    Private lblSiteName As Label
    Private Line1 As Line
    Private lblPage As Label
    Private txtPageCount As TextBox
    Private lblPrintDate As Label
    Private lblTotalHours As Label
    Private Label21 As Label
    Private lblTotalRegularPay As Label
    Private Label23 As Label
    Private lblTotalOverTimePay As Label
    Private Label25 As Label
    Private lblTotalBonusHourlyPay As Label
    Private Label27 As Label
    Private lblTotalBonusPay As Label
    Private Label38 As Label
    Private lblTotalOverallPay As Label
    Private Label40 As Label
    Private lblTotalDays As Label
    Private Label43 As Label
End Class
