' Builds a paged visit report. The caller assigns Visits, InmateVisits, Residents, Users and
' optionally User, Title and SubTitle, then runs it. FetchData steps an enumerator over Visits
' into _Visit, and Detail_Format turns that visit into one row, hiding any whose trimmed badge
' number has already printed. Each printed row's note line is built by matching InmateVisits on
' VisitID, finding residents through a GUID filter on Residents, and finding user names through
' Users. BadgeNumbers and TotalVisits carry state from row to row, the report footer prints the
' final count, and the page footer advances the page number that the page header reads.
Option Explicit On

Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Section report listing each visitor badge once, with the residents linked to that visit;
''' FetchData feeds one visit per detail row.
''' </summary>
Public Class rptAllInmateVisits
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Visits() As VisitationLogService.RemoteVisits
    ''' <summary>
    ''' Current visit set by FetchData; Nothing once the enumerator is exhausted.
    ''' </summary>
    Private _Visit As VisitationLogService.RemoteVisits
    Private _Visitor As VisitationLogService.RemoteVisitor
    ''' <summary>
    ''' Stays Nothing until Visits is assigned, and FetchData calls MoveNext on it directly.
    ''' </summary>
    Private _VisitEnumerator As Collections.IEnumerator
    ''' <summary>
    ''' Links between visits and residents; Detail_Format scans the whole array once for every
    ''' printed row.
    ''' </summary>
    Private _InmateVisits() As VisitationLogService.RemoteEntityVisit
    ''' <summary>
    ''' Doubles as the loop variable of the For Each in Detail_Format, so after a row it holds the
    ''' last entry scanned.
    ''' </summary>
    Private _InmateVisit As VisitationLogService.RemoteEntityVisit
    ''' <summary>
    ''' Detail_Format re-filters this list by GUIDRef for each matching link, so its filter
    ''' afterwards reflects the last resident found.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Looked up by ID for the visit's user, the link creator and the link updater.
    ''' </summary>
    Private _Users As New UserList
    Private _User As User
    ''' <summary>
    ''' Printed in the report footer once all detail rows have formatted.
    ''' </summary>
    Private TotalVisits As Integer = 0
    Private WS As VisitationLogService.VisitationLogService = GlobalSettings.GetVisitationLogService()

    ''' <summary>
    ''' Trimmed badge numbers already printed; a later visit with one of these badges gets a hidden
    ''' detail row.
    ''' </summary>
    Dim BadgeNumbers As New ArrayList


#Region "Report Fields"
    ''' <summary>
    ''' Counts formatted page footers, so it lags the page being laid out by one while that page's
    ''' header formats.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""
#End Region

    Public Property Visits() As VisitationLogService.RemoteVisits()
        Get
            Return _Visits
        End Get
        Set(ByVal Value As VisitationLogService.RemoteVisits())
            _Visits = Value
            ' Replacing the array restarts the enumerator, so Visits must be set before the report
            ' runs; FetchData reads only the enumerator.
            _VisitEnumerator = _Visits.GetEnumerator
        End Set
    End Property
    Public Property InmateVisits() As VisitationLogService.RemoteEntityVisit()
        Get
            Return _InmateVisits
        End Get
        Set(ByVal Value As VisitationLogService.RemoteEntityVisit())
            _InmateVisits = Value
        End Set
    End Property
    ''' <summary>
    ''' Replacing this swaps the list that Detail_Format filters to name each linked resident.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
        End Set
    End Property
    Public Property Users() As UserList
        Get
            Return _Users
        End Get
        Set(ByVal Value As UserList)
            _Users = Value
        End Set
    End Property
    ''' <summary>
    ''' Leave Nothing to have each row look up its own visit's UserID in Users.
    ''' </summary>
    Public Property User() As User
        Get
            Return _User
        End Get
        Set(ByVal Value As User)
            _User = Value
        End Set
    End Property
    ''' <summary>
    ''' Read by both the report header title and the repeated per-page title.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the generated document.
            Document.Name = Value
        End Set
    End Property
    ''' <summary>
    ''' Read only when the report header formats.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the sections and controls before any property can be set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sections are declared WithEvents so the Format handlers below can attach to them.
    ''' </summary>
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBadgeNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtVisitID As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows its "*" only on rows whose visit is marked deleted.
    ''' </summary>
    Private lblDeleted As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReasonForVisit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Supplies the total page count after the "Page n of " text.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalVisits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label

#Region "ActiveReport Designer generated code"
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAllInmateVisits))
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBadgeNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtVisitID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeleted = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReasonForVisit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalVisits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBadgeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVisitID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReasonForVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalVisits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblName, Me.lblBadgeNumber, Me.lblUser, Me.txtVisitID, Me.lblDeleted, Me.lblReasonForVisit})
        Me.Detail.Height = 0.4784722!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.84375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalVisits, Me.Label18})
        Me.ReportFooter.Height = 0.2708333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label13, Me.Line3, Me.Line2, Me.Label14, Me.Label15, Me.Label17, Me.Label19})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Line1})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.4947917!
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
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.4375!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.3125!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.8125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: left"
        Me.Label13.Text = "Badge #"
        Me.Label13.Top = 0.3125!
        Me.Label13.Width = 0.875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 1.6875!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: left"
        Me.Label14.Text = "Visit Date"
        Me.Label14.Top = 0.3125!
        Me.Label14.Width = 0.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 2.4375!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: left"
        Me.Label15.Text = "Name"
        Me.Label15.Top = 0.3125!
        Me.Label15.Width = 2.6875!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.125!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: left"
        Me.Label17.Text = "User"
        Me.Label17.Top = 0.3125!
        Me.Label17.Width = 1.25!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.125!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: left"
        Me.Label19.Text = "Visit ID"
        Me.Label19.Top = 0.3125!
        Me.Label19.Width = 0.6875!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.6875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: left"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0625!
        Me.lblDate.Width = 0.75!
        '
        'lblName
        '
        Me.lblName.Height = 0.1875!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.4375!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "text-align: left"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0625!
        Me.lblName.Width = 2.6875!
        '
        'lblBadgeNumber
        '
        Me.lblBadgeNumber.Height = 0.1875!
        Me.lblBadgeNumber.HyperLink = Nothing
        Me.lblBadgeNumber.Left = 0.8125!
        Me.lblBadgeNumber.Name = "lblBadgeNumber"
        Me.lblBadgeNumber.Style = "text-align: left"
        Me.lblBadgeNumber.Text = "Badge#"
        Me.lblBadgeNumber.Top = 0.0625!
        Me.lblBadgeNumber.Width = 0.875!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.1875!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 5.125!
        Me.lblUser.MultiLine = False
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left"
        Me.lblUser.Text = "User"
        Me.lblUser.Top = 0.0625!
        Me.lblUser.Width = 1.25!
        '
        'txtVisitID
        '
        Me.txtVisitID.Height = 0.1875!
        Me.txtVisitID.HyperLink = Nothing
        Me.txtVisitID.Left = 0.125!
        Me.txtVisitID.Name = "txtVisitID"
        Me.txtVisitID.Style = "text-align: left"
        Me.txtVisitID.Text = "VisitID"
        Me.txtVisitID.Top = 0.0625!
        Me.txtVisitID.Width = 0.6875!
        '
        'lblDeleted
        '
        Me.lblDeleted.Height = 0.2!
        Me.lblDeleted.HyperLink = Nothing
        Me.lblDeleted.Left = 0.03125!
        Me.lblDeleted.Name = "lblDeleted"
        Me.lblDeleted.Style = "text-align: left"
        Me.lblDeleted.Text = "*"
        Me.lblDeleted.Top = 0.09375!
        Me.lblDeleted.Width = 0.125!
        '
        'lblReasonForVisit
        '
        Me.lblReasonForVisit.Height = 0.1875!
        Me.lblReasonForVisit.Left = 0.4375!
        Me.lblReasonForVisit.Name = "lblReasonForVisit"
        Me.lblReasonForVisit.Style = "font-size: 9.25pt; font-style: italic; ddo-char-set: 1"
        Me.lblReasonForVisit.Text = "Reason For Visit"
        Me.lblReasonForVisit.Top = 0.25!
        Me.lblReasonForVisit.Width = 5.9375!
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
        Me.lblSiteName.Width = 4.0625!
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
        'lblTotalVisits
        '
        Me.lblTotalVisits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalVisits.Height = 0.2!
        Me.lblTotalVisits.HyperLink = Nothing
        Me.lblTotalVisits.Left = 0.875!
        Me.lblTotalVisits.Name = "lblTotalVisits"
        Me.lblTotalVisits.Style = "text-align: left; white-space: nowrap"
        Me.lblTotalVisits.Text = "Total"
        Me.lblTotalVisits.Top = 0.0625!
        Me.lblTotalVisits.Width = 0.9375!
        '
        'Label18
        '
        Me.Label18.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.0!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: left; white-space: nowrap"
        Me.Label18.Text = "Total Visits:"
        Me.Label18.Top = 0.0625!
        Me.Label18.Width = 0.875!
        '
        'rptAllInmateVisits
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBadgeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisitID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReasonForVisit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalVisits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

    ''' <summary>
    ''' Runs once per page, after that page's header and detail rows.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The page number rises when the footer is formatted, so the page header of the first page
        ' still sees 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total page count follows in txtPageCount, whose summary type is PageCount.
        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "
        ' Uses today's date in the current culture's short format, not the date of any visit.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString()
    End Sub

    ''' <summary>
    ''' Runs before any section formats, so the shared header and footer formatting applies from the
    ''' first page on.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Restarts page numbering each time the report is run.
        _iPageNumber = 0
        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)

    End Sub

    ''' <summary>
    ''' The page number it reads has not yet been advanced by this page's footer.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page's header always prints; later pages follow the user's header and footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' The report header already shows the title on the first page, so the repeated title
        ' appears only from the second page on.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        Else
            lblTitlePerPage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats once, on the first page only.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label instead of printing blank space.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each row shows the visit ID, badge, short date, visitor name, user and deleted marker, with
    ''' a note line beneath. For a visit whose Visiting text is "Family" and which has no matching
    ''' links, the note is just "Family - ".
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Nothing means FetchData has run past the last visit; a trimmed badge already in
        ' BadgeNumbers marks a repeat.
        If _Visit IsNot Nothing _
        AndAlso Not BadgeNumbers.Contains(_Visit.BadgeNumber.Trim) Then
            Detail.Visible = True
            ' Shows the badge untrimmed, while the trimmed form is what is compared and stored.
            lblBadgeNumber.Text = _Visit.BadgeNumber
            lblDate.Text = _Visit.DateTimeVisited.ToShortDateString()
            lblName.Text = _Visit.RemoteVisitorName
            txtVisitID.Text = CStr(_Visit.VisitID)

            ' When a single User is set, every row shows that user instead of looking up each
            ' visit's UserID.
            If _User Is Nothing Then
                ' A UserID not found in Users shows "Unknown User" rather than leaving the label's
                ' design text.
                Dim tUser As User = _Users.Find(_Visit.UserID)
                If tUser Is Nothing Then
                    lblUser.Text = "Unknown User"
                Else
                    lblUser.Text = tUser.DisplayName
                End If
            Else
                lblUser.Text = _User.DisplayName
            End If

            If _Visit.IsDeleted Then
                lblDeleted.Visible = True
            Else
                lblDeleted.Visible = False
            End If

            Dim tString As String = _Visit.Visiting & " - "
            Dim iCounter As Integer = 0

            ' Every entry is scanned for each printed row; those with this VisitID are joined with
            ' "; " after the Visiting text and " - ".
            For Each _InmateVisit In _InmateVisits

                If _InmateVisit.VisitID = _Visit.VisitID Then

                    ' Narrows the resident list to the entity with this GUID; Item(0) is then
                    ' taken as this entry's resident.
                    _Residents.ActivateFilter("GUIDRef = '" & _InmateVisit.EntityGUID.ToString & "'", "", DataViewRowState.CurrentRows)
                    ' Takes the first row of the filtered view as the resident for this link.
                    _Resident = _Residents.Item(0)

                    If iCounter > 0 Then
                        tString &= "; "
                    End If

                    tString &= _Resident.DisplayNameID
                    ' CStr formats the creation date with its time, in the current culture.
                    tString &= ", Created on " & CStr(_InmateVisit.DateCreated)
                    Dim tCreator As User = _Users.Find(_InmateVisit.UserCreated)
                    ' Creators and updaters show UserName, while the row's own user column shows
                    ' DisplayName.
                    If tCreator Is Nothing Then tString &= " by Unknown User" Else tString &= " by " & tCreator.UserName

                    ' Inactive links also carry when and by whom they were removed.
                    If _InmateVisit.IsActive = False Then
                        tString &= ", Removed on " & CStr(_InmateVisit.DateUpdated)
                        Dim tUpdater As User = _Users.Find(_InmateVisit.UserUpdated)
                        If tUpdater Is Nothing Then tString &= " by Unknown User" Else tString &= " by " & tUpdater.UserName
                    End If

                    iCounter += 1
                End If

            Next

            ' Overwrites the design-time "Reason For Visit" text on every printed row.
            lblReasonForVisit.Text = tString

            ' Recorded only after the row is filled, so this visit itself still prints and later
            ' ones with the same badge are skipped.
            BadgeNumbers.Add(_Visit.BadgeNumber.Trim)

            ' Counts printed rows, not fetched visits: badges "A1", "A1 ", "B2" give a total of 2.
            TotalVisits += 1
        Else
            ' Covers both repeated badges and the final call after the last visit, so neither adds
            ' to the total.
            Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Called before each detail row; setting EOF to True ends the detail band.
    ''' </summary>
    Private Sub rptVisits_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Each fetched visit makes one detail row; at the end _Visit becomes Nothing, which
        ' Detail_Format treats as nothing to print.
        If _VisitEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Current is cast back to the visit type because the array enumerator is untyped.
            _Visit = CType(_VisitEnumerator.Current, VisitationLogService.RemoteVisits)
        Else
            eArgs.EOF = True
            _Visit = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Formats after every detail row, so TotalVisits already holds the count of printed rows.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalVisits.Text = CStr(TotalVisits)
    End Sub

End Class
