' Builds a pay-grade recap report through unbound ActiveReports events. FetchData steps the
' pay-grade enumerator, filters the assignment, transaction and payroll-detail lists down to that
' grade, and sums pay, hours, days and transaction counts into the _Job fields. It then adds those
' figures to the _Rpt running totals. Detail_Format prints one row from the _Job fields, and
' ReportFooter_Format prints the _Rpt totals with the contact's name. All lists must be assigned
' through the properties before the report runs, because the events read the fields directly.
Imports libLockdown
Imports libLockdown.modGeneral
Imports libLockdown.modFunctions

''' <summary>
''' This report prints one detail row per job pay grade and then the report totals with a
''' certification block. The caller supplies every list, the contact and the titles through the
''' properties.
''' </summary>
Public Class rptPerformanceRecap
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As TransactionList
    Private _Jobs As ResidentWorkerJobList
    Private _JobAssignments As JobAssignmentsList
    Private _PayGrades As JobPayGradesList
    ''' <summary>
    ''' The grade FetchData most recently moved to. It becomes Nothing once the enumeration is
    ''' exhausted, and Detail_Format and FetchData both branch on that.
    ''' </summary>
    Private _PayGrade As JobPayGrade
    Private _PayGradeEnumerator As JobPayGradesList.JobPayGradesEnumerator
    Private _PayGradeDefFilter As String = ""
    Private _PayGradeDefSort As String = ""
    Private _Contact As Contact
    Private _Residents As FinancialEntityList
    Private _Resident As FinancialEntity
    Private _PayrollDetails As PayrollDetailList
    Private _StartDate As Date
    Private _EndDate As Date


    ''' <summary>
    ''' These hold the totals for the current pay grade only, and FetchData resets them for each
    ''' grade. Money amounts are kept as Long.
    ''' </summary>
    Private _JobRegPay As Long = 0
    Private _JobOTPay As Long = 0
    Private _JobBonusPay As Long = 0
    Private _JobBonusPayHourly As Long = 0
    Private _JobInmateCount As Long = 0
    ''' <summary>
    ''' Hours is the only per-grade figure kept as Double. It is summed straight from HoursPaid
    ''' without rounding, so fractional hours carry through to the row and the footer.
    ''' </summary>
    Private _JobHoursCount As Double = 0
    Private _JobDaysCount As Long = 0

    'Report Variables
    Private _RptRegPay As Long = 0
    ''' <summary>
    ''' These are running totals across all pay grades and are shown in the report footer.
    ''' </summary>
    Private _RptOTPay As Long = 0
    Private _RptBonusPay As Long = 0
    Private _RptBonusPayHourly As Long = 0
    Private _RptInmateCount As Long = 0
    Private _RptHoursCount As Double = 0
    Private _RptDaysCount As Long = 0
    Private _ResidentAssignmentCounter As Integer = 0
    ''' <summary>
    ''' Recomputed after every grade as the sum of the four _Rpt pay totals. ReportFooter_Format
    ''' builds its own sums from the _Rpt fields instead of reading this value.
    ''' </summary>
    Private _TotalAmount As Long
    Private _Location1Filter As String

    ''' <summary>
    ''' Counts pages as footers are formatted. ReportStart resets it, PageFooter_Format increments
    ''' it, and PageHeader_Format reads it to decide whether to show the per-page title.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Both title fields start as empty strings, so an unset Title prints blank and
    ''' ReportHeader_Format can read SubTitle's Length safely.
    ''' </summary>
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Location1Filter() As String
        Get
            Return _Location1Filter
        End Get
        Set(ByVal Value As String)
            _Location1Filter = Value
        End Set
    End Property


    Public Property Transactions() As TransactionList
        Get
            Return (_Transactions)
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Residents must be set before Transactions, because this setter immediately loads
            ' residents for the entities in the transaction list.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _Transactions.BuildSecEntityIDList)
        End Set
    End Property

    Public Property PayrollDetails() As PayrollDetailList
        Get
            Return (_PayrollDetails)
        End Get
        Set(ByVal Value As PayrollDetailList)
            _PayrollDetails = Value
        End Set
    End Property
    Public Property JobAssignments() As JobAssignmentsList
        Get
            Return (_JobAssignments)
        End Get
        Set(ByVal Value As JobAssignmentsList)
            _JobAssignments = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a list builds a new enumerator from it, so assigning the list again before another
    ''' run starts the grades over from the first one.
    ''' </summary>
    Public Property PayGrades() As JobPayGradesList
        Get
            Return (_PayGrades)
        End Get
        Set(ByVal Value As JobPayGradesList)
            _PayGrades = Value
            ' FetchData walks this enumerator, and it is only created here, so PayGrades must be
            ' set before the report runs. Each pass through the report consumes it.
            _PayGradeEnumerator = _PayGrades.GetEnumerator
        End Set
    End Property

    Public Property Jobs() As ResidentWorkerJobList
        Get
            Return (_Jobs)
        End Get
        Set(ByVal Value As ResidentWorkerJobList)
            _Jobs = Value
        End Set
    End Property

    Public Property Residents() As FinancialEntityList
        Get
            Return (_Residents)
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
        End Set
    End Property


    Public Property StartDate() As Date
        Get
            Return (_StartDate)
        End Get
        Set(ByVal Value As Date)
            _StartDate = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return (_EndDate)
        End Get
        Set(ByVal Value As Date)
            _EndDate = Value
        End Set
    End Property


    Public Property Contact() As Contact
        Get
            Return (_Contact)
        End Get
        Set(ByVal Value As Contact)
            _Contact = Value
        End Set
    End Property

    ''' <summary>
    ''' The report header and every page header read the title when they are formatted, so it must
    ''' be set before the report runs.
    ''' </summary>
    Public Property Title() As String
        Get
            Return (_sTitle)
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return (_sSubTitle)
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
            ' The subtitle also becomes the document name.
            Document.Name = Value
        End Set
    End Property


#Region " ActiveReports Designer generated code "

    ''' <summary>
    ''' InitializeComponent creates the five sections and their controls and adds them to the report
    ''' in header, page header, detail, page footer, report footer order.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private shHeader As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblPayGradeHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnHeader1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lnHeader2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblWagesHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHoursHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCountHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDaysHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The five Detail controls declared from here are rewritten for each pay grade in
    ''' Detail_Format. Their designer texts such as 123456789 show only if that event leaves them
    ''' unchanged.
    ''' </summary>
    Private lblCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayGrade As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWages As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDays As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The ReportFooter labels from here on are filled once, in ReportFooter_Format, from the _Rpt
    ''' totals and the contact.
    ''' </summary>
    Private lblOverallTotalPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHoursReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWagesReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCountReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalOT As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalHourly As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalBonusPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOverallTotalBonus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtContactPrint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSignedDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Holds the fixed certification sentence shown above the signature line, where txtContactPrint
    ''' and txtSignedDate sit.
    ''' </summary>
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDaysReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPerformanceRecap))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.shHeader = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblPayGradeHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnHeader1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lnHeader2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblWagesHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHoursHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCountHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDaysHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayGrade = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWages = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOverallTotalPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHoursReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWagesReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCountReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalOT = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalHourly = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBonusPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOverallTotalBonus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtContactPrint = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSignedDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDaysReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayGradeHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWagesHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHoursHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDaysHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOverallTotalPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHoursReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWagesReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHourly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBonusPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOverallTotalBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDaysReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCount, Me.lblPayGrade, Me.lblWages, Me.lblHours, Me.lblDays})
        Me.Detail.Height = 0.21875!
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblOverallTotalPay, Me.lblHoursReportTotal, Me.lblWagesReportTotal, Me.Line6, Me.TextBox2, Me.lblCountReportTotal, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.lblTotalOT, Me.lblTotalHourly, Me.lblTotalBonusPay, Me.lblOverallTotalBonus, Me.Line7, Me.txtContactPrint, Me.txtSignedDate, Me.Label1, Me.lblDaysReportTotal})
        Me.ReportFooter.Height = 3.075!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.shHeader, Me.lblPayGradeHdr, Me.lnHeader1, Me.lnHeader2, Me.lblWagesHdr, Me.lblHoursHdr, Me.lblCountHdr, Me.lblDaysHdr})
        Me.PageHeader.Height = 0.5506945!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.3020833!
        Me.PageFooter.Name = "PageFooter"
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
        'shHeader
        '
        Me.shHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.shHeader.Height = 0.1875!
        Me.shHeader.Left = 0.0625!
        Me.shHeader.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.shHeader.Name = "shHeader"
        Me.shHeader.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shHeader.Top = 0.3125!
        Me.shHeader.Width = 8.875!
        '
        'lblPayGradeHdr
        '
        Me.lblPayGradeHdr.Height = 0.2!
        Me.lblPayGradeHdr.HyperLink = Nothing
        Me.lblPayGradeHdr.Left = 0.0625!
        Me.lblPayGradeHdr.Name = "lblPayGradeHdr"
        Me.lblPayGradeHdr.Style = "text-align: left"
        Me.lblPayGradeHdr.Text = "Department"
        Me.lblPayGradeHdr.Top = 0.3125!
        Me.lblPayGradeHdr.Width = 4.625!
        '
        'lnHeader1
        '
        Me.lnHeader1.Height = 0.0!
        Me.lnHeader1.Left = 0.0625!
        Me.lnHeader1.LineWeight = 1.0!
        Me.lnHeader1.Name = "lnHeader1"
        Me.lnHeader1.Top = 0.3125!
        Me.lnHeader1.Width = 8.875!
        Me.lnHeader1.X1 = 0.0625!
        Me.lnHeader1.X2 = 8.9375!
        Me.lnHeader1.Y1 = 0.3125!
        Me.lnHeader1.Y2 = 0.3125!
        '
        'lnHeader2
        '
        Me.lnHeader2.Height = 0.0!
        Me.lnHeader2.Left = 0.0625!
        Me.lnHeader2.LineWeight = 1.0!
        Me.lnHeader2.Name = "lnHeader2"
        Me.lnHeader2.Top = 0.5!
        Me.lnHeader2.Width = 8.875!
        Me.lnHeader2.X1 = 0.0625!
        Me.lnHeader2.X2 = 8.9375!
        Me.lnHeader2.Y1 = 0.5!
        Me.lnHeader2.Y2 = 0.5!
        '
        'lblWagesHdr
        '
        Me.lblWagesHdr.Height = 0.2!
        Me.lblWagesHdr.HyperLink = Nothing
        Me.lblWagesHdr.Left = 7.8125!
        Me.lblWagesHdr.Name = "lblWagesHdr"
        Me.lblWagesHdr.Style = "text-align: right"
        Me.lblWagesHdr.Text = "Wages"
        Me.lblWagesHdr.Top = 0.3125!
        Me.lblWagesHdr.Width = 1.125!
        '
        'lblHoursHdr
        '
        Me.lblHoursHdr.Height = 0.2!
        Me.lblHoursHdr.HyperLink = Nothing
        Me.lblHoursHdr.Left = 5.5625!
        Me.lblHoursHdr.Name = "lblHoursHdr"
        Me.lblHoursHdr.Style = "text-align: right"
        Me.lblHoursHdr.Text = "Hours"
        Me.lblHoursHdr.Top = 0.3125!
        Me.lblHoursHdr.Width = 1.125!
        '
        'lblCountHdr
        '
        Me.lblCountHdr.Height = 0.2!
        Me.lblCountHdr.HyperLink = Nothing
        Me.lblCountHdr.Left = 4.6875!
        Me.lblCountHdr.Name = "lblCountHdr"
        Me.lblCountHdr.Style = "text-align: right"
        Me.lblCountHdr.Text = "Count"
        Me.lblCountHdr.Top = 0.3125!
        Me.lblCountHdr.Width = 0.875!
        '
        'lblDaysHdr
        '
        Me.lblDaysHdr.Height = 0.2!
        Me.lblDaysHdr.HyperLink = Nothing
        Me.lblDaysHdr.Left = 6.6875!
        Me.lblDaysHdr.Name = "lblDaysHdr"
        Me.lblDaysHdr.Style = "text-align: right"
        Me.lblDaysHdr.Text = "Days"
        Me.lblDaysHdr.Top = 0.3125!
        Me.lblDaysHdr.Width = 1.125!
        '
        'lblCount
        '
        Me.lblCount.Height = 0.2!
        Me.lblCount.HyperLink = Nothing
        Me.lblCount.Left = 4.6875!
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Style = "text-align: right; white-space: nowrap"
        Me.lblCount.Text = "123456789"
        Me.lblCount.Top = 0.0!
        Me.lblCount.Width = 0.8645833!
        '
        'lblPayGrade
        '
        Me.lblPayGrade.Height = 0.2!
        Me.lblPayGrade.HyperLink = Nothing
        Me.lblPayGrade.Left = 0.09375!
        Me.lblPayGrade.Name = "lblPayGrade"
        Me.lblPayGrade.Style = "text-align: left; white-space: nowrap"
        Me.lblPayGrade.Text = "Pay Grade"
        Me.lblPayGrade.Top = 0.0!
        Me.lblPayGrade.Width = 4.59375!
        '
        'lblWages
        '
        Me.lblWages.Height = 0.2!
        Me.lblWages.HyperLink = Nothing
        Me.lblWages.Left = 7.822917!
        Me.lblWages.Name = "lblWages"
        Me.lblWages.Style = "text-align: right; white-space: nowrap"
        Me.lblWages.Text = "$99999999.99"
        Me.lblWages.Top = 0.0!
        Me.lblWages.Width = 1.114583!
        '
        'lblHours
        '
        Me.lblHours.Height = 0.2!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 5.5625!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "text-align: right; white-space: nowrap"
        Me.lblHours.Text = "123456789.75"
        Me.lblHours.Top = 0.0!
        Me.lblHours.Width = 1.145833!
        '
        'lblDays
        '
        Me.lblDays.Height = 0.2!
        Me.lblDays.HyperLink = Nothing
        Me.lblDays.Left = 6.6875!
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Style = "text-align: right; white-space: nowrap"
        Me.lblDays.Text = "123456789.75"
        Me.lblDays.Top = 0.0!
        Me.lblDays.Width = 1.145833!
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
        'lblOverallTotalPay
        '
        Me.lblOverallTotalPay.Height = 0.2!
        Me.lblOverallTotalPay.HyperLink = Nothing
        Me.lblOverallTotalPay.Left = 2.4375!
        Me.lblOverallTotalPay.Name = "lblOverallTotalPay"
        Me.lblOverallTotalPay.Style = "text-align: right; white-space: nowrap"
        Me.lblOverallTotalPay.Text = "$0.00"
        Me.lblOverallTotalPay.Top = 1.65625!
        Me.lblOverallTotalPay.Width = 1.5625!
        '
        'lblHoursReportTotal
        '
        Me.lblHoursReportTotal.Height = 0.2!
        Me.lblHoursReportTotal.HyperLink = Nothing
        Me.lblHoursReportTotal.Left = 5.5625!
        Me.lblHoursReportTotal.Name = "lblHoursReportTotal"
        Me.lblHoursReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblHoursReportTotal.Text = "$0.00"
        Me.lblHoursReportTotal.Top = 0.0625!
        Me.lblHoursReportTotal.Width = 1.1255!
        '
        'lblWagesReportTotal
        '
        Me.lblWagesReportTotal.Height = 0.2!
        Me.lblWagesReportTotal.HyperLink = Nothing
        Me.lblWagesReportTotal.Left = 7.8125!
        Me.lblWagesReportTotal.Name = "lblWagesReportTotal"
        Me.lblWagesReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblWagesReportTotal.Text = "$0.00"
        Me.lblWagesReportTotal.Top = 0.0625!
        Me.lblWagesReportTotal.Width = 1.125!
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
        Me.TextBox2.Left = 0.0625!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = "INMATE BONUSES"
        Me.TextBox2.Top = 0.3125!
        Me.TextBox2.Width = 2.1875!
        '
        'lblCountReportTotal
        '
        Me.lblCountReportTotal.Height = 0.2!
        Me.lblCountReportTotal.HyperLink = Nothing
        Me.lblCountReportTotal.Left = 4.6875!
        Me.lblCountReportTotal.Name = "lblCountReportTotal"
        Me.lblCountReportTotal.Style = "text-align: right"
        Me.lblCountReportTotal.Text = "Count"
        Me.lblCountReportTotal.Top = 0.0625!
        Me.lblCountReportTotal.Width = 0.875!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 0.1875!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Text = "Overtime Pay:"
        Me.TextBox3.Top = 0.625!
        Me.TextBox3.Width = 2.1875!
        '
        'TextBox4
        '
        Me.TextBox4.Height = 0.2!
        Me.TextBox4.Left = 0.1875!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Text = "Hourly Bonus:"
        Me.TextBox4.Top = 0.875!
        Me.TextBox4.Width = 2.1875!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 0.2!
        Me.TextBox5.Left = 0.1875!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Text = "Bonus Pay:"
        Me.TextBox5.Top = 1.125!
        Me.TextBox5.Width = 2.1875!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 0.2!
        Me.TextBox6.Left = 0.1875!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-weight: bold"
        Me.TextBox6.Text = "Total Voucher:"
        Me.TextBox6.Top = 1.65625!
        Me.TextBox6.Width = 2.1875!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 0.2!
        Me.TextBox7.Left = 0.1875!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-weight: bold"
        Me.TextBox7.Text = "Total Bonus:"
        Me.TextBox7.Top = 1.4375!
        Me.TextBox7.Width = 2.1875!
        '
        'lblTotalOT
        '
        Me.lblTotalOT.Height = 0.2!
        Me.lblTotalOT.HyperLink = Nothing
        Me.lblTotalOT.Left = 2.4375!
        Me.lblTotalOT.Name = "lblTotalOT"
        Me.lblTotalOT.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalOT.Text = "$0.00"
        Me.lblTotalOT.Top = 0.625!
        Me.lblTotalOT.Width = 1.5625!
        '
        'lblTotalHourly
        '
        Me.lblTotalHourly.Height = 0.2!
        Me.lblTotalHourly.HyperLink = Nothing
        Me.lblTotalHourly.Left = 2.4375!
        Me.lblTotalHourly.Name = "lblTotalHourly"
        Me.lblTotalHourly.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalHourly.Text = "$0.00"
        Me.lblTotalHourly.Top = 0.875!
        Me.lblTotalHourly.Width = 1.5625!
        '
        'lblTotalBonusPay
        '
        Me.lblTotalBonusPay.Height = 0.2!
        Me.lblTotalBonusPay.HyperLink = Nothing
        Me.lblTotalBonusPay.Left = 2.4375!
        Me.lblTotalBonusPay.Name = "lblTotalBonusPay"
        Me.lblTotalBonusPay.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalBonusPay.Text = "$0.00"
        Me.lblTotalBonusPay.Top = 1.125!
        Me.lblTotalBonusPay.Width = 1.5625!
        '
        'lblOverallTotalBonus
        '
        Me.lblOverallTotalBonus.Height = 0.2!
        Me.lblOverallTotalBonus.HyperLink = Nothing
        Me.lblOverallTotalBonus.Left = 2.4375!
        Me.lblOverallTotalBonus.Name = "lblOverallTotalBonus"
        Me.lblOverallTotalBonus.Style = "text-align: right; white-space: nowrap"
        Me.lblOverallTotalBonus.Text = "$0.00"
        Me.lblOverallTotalBonus.Top = 1.4375!
        Me.lblOverallTotalBonus.Width = 1.5625!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0625!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 2.875!
        Me.Line7.Width = 4.9375!
        Me.Line7.X1 = 0.0625!
        Me.Line7.X2 = 5.0!
        Me.Line7.Y1 = 2.875!
        Me.Line7.Y2 = 2.875!
        '
        'txtContactPrint
        '
        Me.txtContactPrint.Height = 0.2!
        Me.txtContactPrint.Left = 0.125!
        Me.txtContactPrint.Name = "txtContactPrint"
        Me.txtContactPrint.Style = "font-size: 8pt"
        Me.txtContactPrint.Text = "John Smith"
        Me.txtContactPrint.Top = 2.875!
        Me.txtContactPrint.Width = 2.1875!
        '
        'txtSignedDate
        '
        Me.txtSignedDate.Height = 0.2!
        Me.txtSignedDate.Left = 3.875!
        Me.txtSignedDate.Name = "txtSignedDate"
        Me.txtSignedDate.Style = "font-size: 8pt; text-align: left"
        Me.txtSignedDate.Text = "Date"
        Me.txtSignedDate.Top = 2.875!
        Me.txtSignedDate.Width = 1.125!
        '
        'Label1
        '
        Me.Label1.Height = 0.375!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "I certify that the above hours were actually worked by inmates for performance pa" &
    "y and accurately recorded for reimbursement."
        Me.Label1.Top = 2.125!
        Me.Label1.Width = 4.0!
        '
        'lblDaysReportTotal
        '
        Me.lblDaysReportTotal.Height = 0.2!
        Me.lblDaysReportTotal.HyperLink = Nothing
        Me.lblDaysReportTotal.Left = 6.6875!
        Me.lblDaysReportTotal.Name = "lblDaysReportTotal"
        Me.lblDaysReportTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblDaysReportTotal.Text = "$0.00"
        Me.lblDaysReportTotal.Top = 0.0625!
        Me.lblDaysReportTotal.Width = 1.1255!
        '
        'rptPerformanceRecap
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.979167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: b" &
            "old; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weigh" &
            "t: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: b" &
            "old; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayGradeHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWagesHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHoursHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDaysHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOverallTotalPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHoursReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWagesReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHourly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBonusPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOverallTotalBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDaysReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' The counter is incremented before it is displayed, so the first footer reads page 1, and
    ''' each later footer shows one more.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        ' The site-name label is handed to the shared ReportFooterSettings helper, which fills it.
        ReportFooterSettings(lblSiteName)
        ' The total page count comes from txtPageCount, which is placed just right of this label.
        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "
        ' The print date is the machine's current date in the short format of the current culture,
        ' taken fresh for each page.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' This resets page numbering when the report starts, so a second run begins again at page
        ' 1.
        _iPageNumber = 0
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' The text is refreshed on every page, but only the visibility test below decides whether
        ' it appears.
        lblTitlePerPage.Text = _sTitle
        ' The page counter is only incremented in the page footer, so it is still 0 while the
        ' first page header is formatted. The per-page title therefore stays hidden on page one,
        ' where the report header already shows the title.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        ' SubTitle must not be set to Nothing, because Length is read here. An empty string leaves
        ' the subtitle hidden.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' ActiveReports formats this band after FetchData returns with EOF False, so the _Job fields
    ''' here always belong to the grade just fetched.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        'Detail Format Event is used to setup everything in the block and on the report

        If _PayGrade IsNot Nothing Then

            ' The numeric fields are converted to text implicitly with the current culture. For
            ' example, transactions with HoursPaid 8 and 6.5 give 14.5 here.
            lblHours.Text = _JobHoursCount
            lblDays.Text = _JobDaysCount
            lblCount.Text = _JobInmateCount
            ' Wages is the sum of all four pay parts for this grade, and every part was computed
            ' in FetchData before this row was formatted.
            lblWages.Text = MoneyFormat(_JobRegPay + _JobOTPay + _JobBonusPayHourly + _JobBonusPay)
            ' The grade's JobID must resolve to a job in Jobs, because the lookup result is used
            ' without a check.
            lblPayGrade.Text = _Jobs.Find(_PayGrade.JobID).Name & " " & _PayGrade.Name

        Else
            ' Once FetchData has signalled the end of data, no pay grade is loaded, so the detail
            ' band is hidden.
            Me.Detail.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' ActiveReports raises this before each detail record. Returning EOF False asks for another
    ''' row, and EOF True ends the detail pass so the report footer can print.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        'W sets the end of file flag for the report
        If _PayGradeEnumerator.MoveNext Then
            ' Setting EOF to False produces one detail row per pay grade.
            eArgs.EOF = False

            ' Current is read only after MoveNext returned True, so it always names a real grade
            ' here.
            _PayGrade = _PayGradeEnumerator.Current

            ' The per-grade counters are cleared for each pay grade. A grade with no assignments
            ' still prints a row of zeros, because Detail is only hidden once the enumeration
            ' ends.
            _JobRegPay = 0
            _JobOTPay = 0
            _JobBonusPay = 0
            _JobBonusPayHourly = 0
            _JobInmateCount = 0
            _JobHoursCount = 0
            _JobDaysCount = 0

        Else
            ' Clearing _PayGrade makes the block below skip all work and makes the next
            ' Detail_Format hide the band.
            eArgs.EOF = True
            _PayGrade = Nothing
        End If

        ' This calculation runs only for a real grade, so nothing is summed into the report totals
        ' after the end of data.
        If _PayGrade IsNot Nothing Then

            ' These locals gather the pay for this grade's transactions and are added to the _Job
            ' fields once, after both loops finish.
            Dim lRegPay As Long = 0
            Dim lOTPay As Long = 0
            Dim lBonusPay As Long = 0
            Dim lBonusHourlyPay As Long = 0

            ' This limits assignments to the current pay grade. The transaction filter below also
            ' drops voided transactions.
            _JobAssignments.ActivateFilter("JobPayGradeID = " & _PayGrade.PayGradeID, "", DataViewRowState.CurrentRows)
            ' With no assignments for the grade, the loops and the filter clearing below are
            ' skipped, and the _Job fields stay at the zeros set above.
            If _JobAssignments.Count > 0 Then

                ' This re-shows the band, which matters if an earlier pass hid it.
                Me.Detail.Visible = True
                'For each assignment in the Current Job.Assignments
                For Each mJobAssignment As JobAssignment In _JobAssignments
                    'Get the Info From the Transactions
                    _Transactions.ActivateFilter("JobAssignmentID = " & mJobAssignment.JobAssignmentID & " AND IsVoided = 0", "", DataViewRowState.CurrentRows)

                    ' Each assignment's unvoided transactions are visited in turn. The counters
                    ' below therefore grow once per transaction across all of this grade's
                    ' assignments.
                    For Each mTransItem As Transaction In _Transactions
                        ' This counts transactions, not distinct inmates. An inmate with two
                        ' unvoided transactions on the same pay grade adds 2.
                        _JobInmateCount += 1
                        ' Each transaction is expected to have at least one payroll detail row.
                        ' Only the first row is read, and its filter is cleared again at the end
                        ' of the loop.
                        _PayrollDetails.ActivateFilter("TransactionID = " & mTransItem.TransactionID, "", DataViewRowState.CurrentRows)
                        'Regular
                        lRegPay += MoneyRounding(_PayrollDetails(0).HoursPaid * _PayrollDetails(0).HourlyRate)

                        'OT
                        lOTPay += MoneyRounding(_PayrollDetails(0).OTHoursPaid * _PayrollDetails(0).OTHourlyRate)

                        'Bonus Pay
                        lBonusPay += _PayrollDetails(0).BonusAmount

                        'Hourly Bonus
                        lBonusHourlyPay += MoneyRounding(_PayrollDetails(0).BonusHourlyRate * _PayrollDetails(0).BonusHoursPaid)


                        ' Only regular hours are added here. Overtime hours and bonus hours never
                        ' reach the Hours column.
                        _JobHoursCount += _PayrollDetails(0).HoursPaid
                        ' Days are summed the same way as hours. For example, two transactions
                        ' with DaysPaid 1 each give 2.
                        _JobDaysCount += _PayrollDetails(0).DaysPaid
                        ' The payroll filter is cleared after each transaction so that the next
                        ' transaction's filter is applied to the full payroll list.
                        _PayrollDetails.DeactivateFilter()
                    Next
                Next

                ' Each product was rounded per transaction before it was summed. The totals are
                ' therefore sums of rounded amounts, which can differ from rounding the grand
                ' total.
                _JobRegPay += lRegPay
                _JobOTPay += lOTPay
                _JobBonusPay += lBonusPay
                _JobBonusPayHourly += lBonusHourlyPay

                ' The transaction and assignment filters are cleared only after every assignment
                ' has been processed, because the outer loop is still enumerating the filtered
                ' assignments until then.
                _Transactions.DeactivateFilter()
                _JobAssignments.DeactivateFilter()

            End If

            ' The grade's figures are rolled into the report totals here, once per pay grade. That
            ' includes grades that added nothing.
            _RptRegPay += _JobRegPay
            ' The per-grade figures are complete at this point, so adding them to the report
            ' totals once per call keeps each grade counted exactly once.
            _RptOTPay += _JobOTPay
            _RptBonusPay += _JobBonusPay
            _RptBonusPayHourly += _JobBonusPayHourly

            _RptInmateCount += _JobInmateCount
            _RptHoursCount += _JobHoursCount
            _RptDaysCount += _JobDaysCount
            ' For example, report totals of 300.00 regular, 50.00 overtime, 10.00 flat and 20.00
            ' hourly bonus give 380.00.
            _TotalAmount = _RptRegPay + _RptOTPay + _RptBonusPay + _RptBonusPayHourly
        End If

    End Sub

    ''' <summary>
    ''' This runs after FetchData has reported EOF, so the _Rpt fields hold the sums over every pay
    ''' grade.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' Like the per-grade count, this total is the number of transactions.
        lblCountReportTotal.Text = _RptInmateCount
        ' Hours and days are assigned without MoneyFormat and print as plain numbers, even though
        ' the designer text for these labels is "$0.00".
        lblHoursReportTotal.Text = _RptHoursCount
        lblDaysReportTotal.Text = _RptDaysCount
        lblWagesReportTotal.Text = MoneyFormat(_RptRegPay + _RptOTPay + _RptBonusPay + _RptBonusPayHourly)

        lblTotalOT.Text = MoneyFormat(_RptOTPay)
        lblTotalHourly.Text = MoneyFormat(_RptBonusPayHourly)
        lblTotalBonusPay.Text = MoneyFormat(_RptBonusPay)
        ' Total Bonus is overtime plus hourly bonus plus flat bonus, with regular pay left out.
        ' For example, 50.00 overtime + 20.00 hourly + 10.00 flat gives 80.00.
        lblOverallTotalBonus.Text = MoneyFormat(_RptOTPay + _RptBonusPayHourly + _RptBonusPay)
        ' Total Voucher adds regular pay to the bonus total, so it matches the wages total above.
        lblOverallTotalPay.Text = MoneyFormat(_RptOTPay + _RptBonusPayHourly + _RptBonusPay + _RptRegPay)

        ' Without a contact, the signature line prints empty rather than showing the designer's
        ' sample name.
        If _Contact IsNot Nothing Then
            ' The first and last names are always joined with a space, so a contact with only a
            ' first name still gets a trailing space.
            Dim sName As String = _Contact.FirstName & " " & _Contact.LastName
            ' SurName must not be Nothing, because its Length is read. When it is non-empty, it is
            ' appended after a comma.
            If _Contact.SurName.Length > 0 Then
                sName = sName & ", " & _Contact.SurName
            End If

            txtContactPrint.Text = sName
        Else
            ' This clears the designer's sample name when no contact is given.
            txtContactPrint.Text = ""
        End If

    End Sub
#End Region

End Class
