' Builds a section report listing unpaid pay, with one detail row per job assignment, plus a row
' count and a pay total. The caller sets StartDate, EndDate, Title and SubTitle, then assigns
' JobAssignments. That setter loads pay grades, active jobs and the named residents, and fills an
' enumerator of resident and assignment ID pairs. During the run, FetchData moves the next pair
' into _ResidentID and _JobAssignmentID. Detail_Format then looks that pair up in the preloaded
' lists, fills the row and adds to _TotalPay and _TotalResidents, which ReportFooter_Format
' prints. Pages are counted by the page footer, and the counter is reset at report start.
Imports libLockdown

Public Class rptUnpaidPayroll
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' The caller's assignment list; Detail_Format finds each row's assignment in it by ID and
    ''' passes it on to PayAmount.
    ''' </summary>
    Private _JobAssignments As New JobAssignmentsList
    Private _JobPayGrades As New JobPayGradesList
    Private _Jobs As New ResidentWorkerJobList
    ''' <summary>
    ''' -1 marks that no row is pending.
    ''' </summary>
    Private _ResidentID As Int64
    ''' <summary>
    ''' Assignment ID of the row being formatted, written together with _ResidentID by FetchData and
    ''' set to -1 after the last pair.
    ''' </summary>
    Private _JobAssignmentID As Int64
    ''' <summary>
    ''' Created only in the JobAssignments setter, so it is Nothing until that property has been
    ''' assigned.
    ''' </summary>
    Private _UnpaidPayrollEnumerator As UnpaidPayrollEnumerator
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' The pay period bounds are read only while rows are formatted, so they may be set before or
    ''' after JobAssignments, as long as that happens before the run.
    ''' </summary>
    Private _Start As Date
    Private _End As Date
    ''' <summary>
    ''' Running sums kept across all detail rows; ReportStart resets only the page counter, so these
    ''' keep their values if the same instance is run again.
    ''' </summary>
    Private _TotalPay As Int64 = 0
    Private _TotalResidents As Int64 = 0
    ''' <summary>
    ''' Maps a resident's EntityID to that resident's assigned-day count, carried from one of the
    ''' resident's rows to the next.
    ''' </summary>
    Private _EntityDays As New Hashtable
    ''' <summary>
    ''' Raised once for each formatted page footer, so it holds the number of the page being
    ''' finished.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    ''' <summary>
    ''' The empty default makes ReportHeader_Format hide the subtitle label unless SubTitle is set.
    ''' </summary>
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtJob As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtStart As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtEnd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDays As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPayGrade As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property StartDate() As Date
        Get
            Return _Start
        End Get
        Set(ByVal Value As Date)
            _Start = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return _End
        End Get
        Set(ByVal Value As Date)
            _End = Value
        End Set
    End Property

    Public Property JobAssignments() As JobAssignmentsList

        Get
            Return _JobAssignments
        End Get
        Set(ByVal Value As JobAssignmentsList)
            ' Pay grades, active jobs and the residents named by the assignments are loaded here,
            ' because Detail_Format looks each row up in these lists rather than in the database.
            Dim lJobAssignments As New JobAssignmentsList
            ' The new list is stored first, because the entity ID list and the enumerator below
            ' are both built from _JobAssignments.
            _JobAssignments = Value

            _JobPayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, Nothing)

            ' Only jobs returned by the AllActive filter are kept, so Detail_Format can find no
            ' job for an assignment whose job is not among them.
            _Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.AllActive, Nothing, Nothing)

            ' Restricts the resident load to the entities named by the assignments, so _Residents
            ' holds only residents that rows can refer to.
            Dim sEntityIDList As String = _JobAssignments.BuildEntityIDListString
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, sEntityIDList)

            ' A fresh enumerator replaces any earlier one, so setting the property again restarts
            ' the row sequence from the new list.
            _UnpaidPayrollEnumerator = New UnpaidPayrollEnumerator

            ' One enumerator entry per assignment, so a resident with two assignments gives two
            ' detail rows.
            For Each oJobAssignment As JobAssignment In _JobAssignments
                Dim oResident As FinancialEntity = _Residents.Find(oJobAssignment.EntityID)

                _UnpaidPayrollEnumerator.add(oResident.EntityID, oJobAssignment.JobAssignmentID)
            Next
        End Set
    End Property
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
            ' The subtitle also becomes the name of the generated document.
            Me.Document.Name = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the designer layout is built here; data loading waits until the JobAssignments setter
    ''' runs.
    ''' </summary>
    Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptUnpaidPayroll))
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtJob = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStart = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPayGrade = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPay, Me.txtName, Me.txtID, Me.txtJob, Me.txtStart, Me.txtEnd, Me.txtDays, Me.txtPayGrade})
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalPay, Me.txtTotalResidents, Me.Label23, Me.Label24})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label8, Me.Label9, Me.Line2, Me.Line3, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label21})
        Me.PageHeader.Height = 0.375!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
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
        Me.lblTitle.Left = 0.5!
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
        Me.Shape2.Left = 0.125!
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
        Me.Shape3.Left = 0.125!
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
        Me.Shape4.Left = 0.25!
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
        Me.Shape5.Left = 0.125!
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
        Me.Shape8.Left = 6.25!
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
        Me.Shape11.Left = 6.25!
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
        Me.Shape12.Left = 6.125!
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
        Me.Shape13.Left = 6.25!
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
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.125!
        Me.Shape14.Width = 6.3125!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.8125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.125!
        Me.Label8.Width = 1.3125!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.9375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Pay"
        Me.Label9.Top = 0.125!
        Me.Label9.Width = 0.4375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.3125!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.3125!
        Me.Line2.Y2 = 0.3125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.125!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.125!
        Me.Line3.Y2 = 0.125!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.046875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "ID"
        Me.Label13.Top = 0.125!
        Me.Label13.Width = 0.75!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 2.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = ""
        Me.Label14.Text = "Job"
        Me.Label14.Top = 0.125!
        Me.Label14.Width = 0.875!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.0!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Date Start"
        Me.Label15.Top = 0.125!
        Me.Label15.Width = 0.75!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 4.75!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Date End"
        Me.Label16.Top = 0.125!
        Me.Label16.Width = 0.75!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.5!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right"
        Me.Label17.Text = "Days"
        Me.Label17.Top = 0.125!
        Me.Label17.Width = 0.376!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.0!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = ""
        Me.Label21.Text = "PayGrade"
        Me.Label21.Top = 0.125!
        Me.Label21.Width = 1.0!
        '
        'txtPay
        '
        Me.txtPay.Height = 0.2!
        Me.txtPay.HyperLink = Nothing
        Me.txtPay.Left = 5.938001!
        Me.txtPay.Name = "txtPay"
        Me.txtPay.Style = "text-align: right; white-space: nowrap"
        Me.txtPay.Text = "Pay"
        Me.txtPay.Top = 0.0!
        Me.txtPay.Width = 0.438!
        '
        'txtName
        '
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 0.8125!
        Me.txtName.Name = "txtName"
        Me.txtName.Text = "Resident Name"
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 1.3125!
        '
        'txtID
        '
        Me.txtID.Height = 0.2!
        Me.txtID.HyperLink = Nothing
        Me.txtID.Left = 0.046875!
        Me.txtID.Name = "txtID"
        Me.txtID.Style = "text-align: center; white-space: nowrap"
        Me.txtID.Text = "ID"
        Me.txtID.Top = 0.0!
        Me.txtID.Width = 0.75!
        '
        'txtJob
        '
        Me.txtJob.Height = 0.2!
        Me.txtJob.Left = 2.125!
        Me.txtJob.Name = "txtJob"
        Me.txtJob.Text = "Job"
        Me.txtJob.Top = 0.0!
        Me.txtJob.Width = 0.875!
        '
        'txtStart
        '
        Me.txtStart.Height = 0.2!
        Me.txtStart.HyperLink = Nothing
        Me.txtStart.Left = 4.0!
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Style = "text-align: right; white-space: nowrap"
        Me.txtStart.Text = "Start"
        Me.txtStart.Top = 0.0!
        Me.txtStart.Width = 0.7505!
        '
        'txtEnd
        '
        Me.txtEnd.Height = 0.2!
        Me.txtEnd.HyperLink = Nothing
        Me.txtEnd.Left = 4.75!
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.Style = "text-align: right; white-space: nowrap"
        Me.txtEnd.Text = "End"
        Me.txtEnd.Top = 0.0!
        Me.txtEnd.Width = 0.7505!
        '
        'txtDays
        '
        Me.txtDays.Height = 0.2!
        Me.txtDays.HyperLink = Nothing
        Me.txtDays.Left = 5.5!
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Style = "text-align: right; white-space: nowrap"
        Me.txtDays.Text = "Days"
        Me.txtDays.Top = 0.0!
        Me.txtDays.Width = 0.3755!
        '
        'txtPayGrade
        '
        Me.txtPayGrade.Height = 0.2!
        Me.txtPayGrade.Left = 3.0!
        Me.txtPayGrade.Name = "txtPayGrade"
        Me.txtPayGrade.Text = "PayGrade"
        Me.txtPayGrade.Top = 0.0!
        Me.txtPayGrade.Width = 1.0!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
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
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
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
        'txtTotalPay
        '
        Me.txtTotalPay.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.txtTotalPay.Height = 0.2!
        Me.txtTotalPay.HyperLink = Nothing
        Me.txtTotalPay.Left = 5.5!
        Me.txtTotalPay.Name = "txtTotalPay"
        Me.txtTotalPay.Style = "text-align: right; white-space: nowrap"
        Me.txtTotalPay.Text = "Total"
        Me.txtTotalPay.Top = 0.0625!
        Me.txtTotalPay.Width = 0.875!
        '
        'txtTotalResidents
        '
        Me.txtTotalResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.txtTotalResidents.Height = 0.2!
        Me.txtTotalResidents.HyperLink = Nothing
        Me.txtTotalResidents.Left = 1.25!
        Me.txtTotalResidents.Name = "txtTotalResidents"
        Me.txtTotalResidents.Style = "text-align: right; white-space: nowrap"
        Me.txtTotalResidents.Text = "Total"
        Me.txtTotalResidents.Top = 0.0625!
        Me.txtTotalResidents.Width = 0.875!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 4.8125!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = "Total"
        Me.Label23.Top = 0.0625!
        Me.Label23.Width = 0.5625!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 0.0625!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: right"
        Me.Label24.Text = "Total Inmates"
        Me.Label24.Top = 0.0625!
        Me.Label24.Width = 1.0625!
        '
        'rptUnpaidPayroll
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.4375!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" & _
            "ht: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "He" & _
            "ading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-w" & _
            "eight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "" & _
            "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: " & _
            "bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading" & _
            "3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs once per page, which advances the counter shown as the current page number.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        ' The trailing "of " is completed by txtPageCount, which holds the page count summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' This is the date of rendering, not of the pay period.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' Resetting the counter lets the same instance be run again with numbering starting at 1.
        _iPageNumber = 0

        ' These helpers are applied once per run, before any section is formatted.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        ' The title is assigned on every header format, even when empty, so the designer
        ' placeholder text never prints.
        lblTitle.Text = _sTitle

        ' An empty subtitle hides the label instead of printing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim oPayGrade As JobPayGrade
        Dim oJobAssignment As JobAssignment
        Dim oJob As ResidentWorkerJob
        Dim iHoursWorked As Int32

        Dim iPay As Int64
        Dim iAssignedDays As Int32
        Dim iPayableDays As Int32

        ' FetchData sets -1 once the enumerator is exhausted, so this row is hidden and adds
        ' nothing to the totals.
        If _ResidentID <> -1 Then
            iAssignedDays = 0

            iPay = 0
            ' The row's data comes from the preloaded lists, not from the enumerator, which
            ' supplies only the two IDs.
            oJobAssignment = _JobAssignments.Find(JobAssignmentsList.FindEnum.ByJobAssignmentID, _JobAssignmentID)

            If Not oJobAssignment Is Nothing Then
                oPayGrade = _JobPayGrades.Find(oJobAssignment.JobPayGradeID)
                oJob = _Jobs.Find(oJobAssignment.JobID)
                Dim oResident As FinancialEntity = _Residents.Find(_ResidentID)
                If _EntityDays.Contains(oResident.EntityID) Then
                    iAssignedDays = CType(_EntityDays.Item(oResident.EntityID), Int32)
                    _EntityDays.Remove(oResident.EntityID)
                End If

                txtID.Text = oResident.ResidentIDString
                txtName.Text = oResident.Name
                ' An assignment whose job was not loaded gets a blank Job cell instead of failing.
                If oJob Is Nothing Then
                    txtJob.Text = ""
                Else
                    txtJob.Text = oJob.Name
                End If
                txtPayGrade.Text = oPayGrade.Name
                ' The shown dates are the assignment's dates clipped to the pay period by
                ' JobAssignment.
                txtStart.Text = oJobAssignment.StartDateForPayPeriod(_Start).ToShortDateString
                txtEnd.Text = oJobAssignment.EndDateForPayPeriod(_End).ToShortDateString

                ' Salary and monthly grades count the assigned days within the period. Weekly-days
                ' grades use the recorded unpaid days, and hourly grades use hours.
                Select Case oPayGrade.PayType
                    ' For these grades, a resident assigned for the whole period gets the
                    ' assigned-day count from AssignedDaysInPeriod. For example, 10 assigned days
                    ' shows "10" in the Days column.
                    Case JobPayGrade.PayTypes.MonthsAssigned, JobPayGrade.PayTypes.DaysAssigned

                        iPayableDays = oJobAssignment.AssignedDaysInPeriod(_Start, _End)
                    ' DaysWorked uses the stored unpaid count as it is, regardless of the period
                    ' bounds.
                    Case JobPayGrade.PayTypes.DaysWorked

                        iPayableDays = oJobAssignment.UnpaidDaysWorked
                    Case JobPayGrade.PayTypes.HoursWorked

                        ' This value only feeds the Days column. Pay comes from PayAmount below.
                        iHoursWorked = CInt(oJobAssignment.UnpaidHoursWorked)
                    Case JobPayGrade.PayTypes.MonthsOverrideable
                        ' A value of -1 means no unpaid days are recorded, so days are counted
                        ' from the assignments in the period instead.
                        If oJobAssignment.UnpaidDaysWorked <> -1 Then
                            iPayableDays = oJobAssignment.UnpaidDaysWorked
                        Else
                            ' This overload also receives the full assignment list, unlike the
                            ' call for the monthly and daily grades above.
                            iPayableDays = oJobAssignment.AssignedDaysInPeriod(_Start, _End, JobAssignments)
                        End If
                End Select

                ' Days take precedence over hours. For example, 5 days shows "5", 12 hours with no
                ' days shows "12h", and neither shows a blank.
                If iPayableDays <> 0 Then
                    ' iPayableDays and iHoursWorked are locals, so they are zero at the start of
                    ' each row. A HoursWorked row therefore leaves iPayableDays at 0, and its
                    ' hours are what appear.
                    txtDays.Text = CType(iPayableDays, String)
                ElseIf iHoursWorked <> 0 Then
                    txtDays.Text = CType(iHoursWorked, String) & "h"
                Else
                    txtDays.Text = ""
                End If

                ' Pay is computed by PayAmount for every pay type; the Days value above is shown
                ' only and does not feed into this amount.
                iPay = oJobAssignment.PayAmount(oPayGrade, _Start, _End, _JobAssignments)
                txtPay.Text = MoneyFormat(iPay)
                ' The sum is kept as Int64 and formatted only in the report footer, so no row's
                ' rounding leaks into the total.
                _TotalPay += iPay
                ' This counts printed rows, not distinct residents. A resident with two
                ' assignments adds 2.
                _TotalResidents += 1

                ' The same Detail section is reused for every record, so a row hidden earlier
                ' would stay hidden unless visibility is set back to True here.
                Me.Detail.Visible = True
                ' Hashtable.Add throws on a key already present, so the entry removed above must
                ' stay removed until here. The stored count is the value read earlier, or 0 for a
                ' resident's first row.
                _EntityDays.Add(oResident.EntityID, iAssignedDays)
            Else
                ' An assignment ID that is not in the list is skipped and left out of both totals.
                Me.Detail.Visible = False
            End If
        Else
            Me.Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The engine calls this before each detail record. Setting EOF to False asks for one more
    ''' Detail_Format pass, and setting it to True ends the data.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' The enumerator exists only after JobAssignments has been set, so that property must be
        ' assigned before the report runs.
        If _UnpaidPayrollEnumerator.MoveNext Then
            eArgs.EOF = False
            ' The IDs are copied into fields because Detail_Format has no access to the
            ' enumerator's current entry.
            _ResidentID = _UnpaidPayrollEnumerator.ResidentID
            _JobAssignmentID = _UnpaidPayrollEnumerator.JobAssignmentID
        Else
            eArgs.EOF = True
            _ResidentID = -1
            _JobAssignmentID = -1
        End If
    End Sub

    ''' <summary>
    ''' The report footer is formatted after the last record, so both totals already include every
    ''' visible row.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        txtTotalResidents.Text = CType(_TotalResidents, String)
        txtTotalPay.Text = MoneyFormat(_TotalPay)
    End Sub

End Class
