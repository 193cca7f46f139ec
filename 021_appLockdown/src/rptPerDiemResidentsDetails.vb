' Prints a landscape report of per diem charges grouped by resident, one detail row per entry,
' with day and amount totals in the report footer. The caller sets the entry list, the date range,
' the daily rate, the title and the federal ID flag before running it. ReportStart gathers the
' distinct residents from the entries and sorts them by name. FetchData then walks the residents
' and, for each one, that resident's entries filtered from the shared list. Detail_Format clips
' each entry to the range, prices it and adds to the running totals that ReportFooter_Format
' prints.
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.Globals

Public Class rptPerDiemResidentsDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Residents gathered from the entries at ReportStart, one per entity ID, sorted by last then
    ''' first name before enumeration.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Taken once at ReportStart and advanced only by FetchData, one resident at a time.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Holds every entry, but FetchData narrows its view to one resident at a time, so it is not
    ''' left showing the full list after a run.
    ''' </summary>
    Private _PerDiemList As New PerDiemList
    ''' <summary>
    ''' Nothing until the first resident is reached; FetchData treats Nothing or an exhausted
    ''' enumerator as the signal to move to the next resident.
    ''' </summary>
    Private _PerDiemEnumerator As PerDiemList.PerDiemEnumerator
    Private _PerDiemEntry As PerDiem
    Private _Customer As FinancialEntity
	Private _StartDate As Date
	Private _EndDate As Date
    ''' <summary>
    ''' Running totals fed by Detail_Format, printed by ReportFooter_Format and zeroed at
    ''' ReportStart. The amount is whole units of the rate, not fractional money.
    ''' </summary>
    Private _TotalAmount As Integer
    Private _NumResidents As Integer
    Private _TotalDays As Integer
    Private _PerDiemRate As Integer
    ''' <summary>
    ''' Flips after every printed row to alternate the detail background.
    ''' </summary>
    Private _Shade As Boolean
    Private _bIncludeFedId As Boolean


	''' <summary>
	''' Pages finished so far; PageFooter_Format increments it, and page headers read it to tell the
	''' first page from later ones.
	''' </summary>
	Private _iPageNumber As Long = 0

	''' <summary>
	''' Source entries for the report. Residents are derived from these, so a resident with no entry
	''' here never appears.
	''' </summary>
	Public Property PerDiemEntries() As PerDiemList
		Get
			PerDiemEntries = _PerDiemList
		End Get
		Set(ByVal Value As PerDiemList)
			_PerDiemList = Value
		End Set
	End Property

    ''' <summary>
    ''' Charge per day as an integer; each row's amount is its inclusive day count times this rate.
    ''' </summary>
    Public Property PerDiemRate() As Integer
        Get
            PerDiemRate = _PerDiemRate
        End Get
        Set(ByVal Value As Integer)
            _PerDiemRate = Value
        End Set
    End Property

	''' <summary>
	''' Start of the report range; entries that begin earlier are printed as starting here.
	''' </summary>
	Public Property StartDate() As Date
		Get
			StartDate = _StartDate
		End Get
		Set(ByVal Value As Date)
			_StartDate = Value
		End Set
	End Property

	''' <summary>
	''' End of the report range; open entries, and closed ones that end later, are printed as ending
	''' here.
	''' </summary>
	Public Property EndDate() As Date
		Get
			EndDate = _EndDate
		End Get
		Set(ByVal Value As Date)
			_EndDate = Value
		End Set
	End Property

	Public Property Customer() As FinancialEntity
		Get
			Customer = _Customer
		End Get
		Set(ByVal Value As FinancialEntity)
			_Customer = Value
		End Set
	End Property

    ''' <summary>
    ''' When set, the ID column shows the federal ID instead of the social security ID, and the
    ''' birth date column and the comment line are hidden.
    ''' </summary>
    Public Property bIncludeFedId() As Boolean
        Get
            bIncludeFedId = _bIncludeFedId
        End Get
        Set(ByVal Value As Boolean)
            _bIncludeFedId = Value

        End Set
    End Property

	Private _sTitle As String = ""
	Public Property Title() As String
		Get
			Title = _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' The title also names the generated document.
			MyBase.Document.Name = Value
		End Set
	End Property

	Private _sSubTitle As String = ""
	''' <summary>
	''' Shown under the title only when non-empty, otherwise the label is hidden.
	''' </summary>
	Public Property SubTitle() As String
		Get
			SubTitle = _sSubTitle
		End Get
		Set(ByVal Value As String)
			_sSubTitle = Value
		End Set
	End Property

	Public Sub New()
		MyBase.New()
		'
		' Required for Windows Form Designer support
		'
		InitializeComponent()

	End Sub
	''' <summary>
	''' Sections and controls built by InitializeComponent; the section fields are WithEvents so the
	''' Format handlers below can attach to them.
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
	Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblStartHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEndHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDaysHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAmountHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDOCNumberHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDOBHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSSNumberHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblStart As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEnd As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDays As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDOCNumber As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDOB As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSSNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	''' <summary>
	''' Its PageCount summary supplies the total after the "Page n of " text written by
	''' PageFooter_Format.
	''' </summary>
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalDays As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPerDiemResidentsDetails))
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
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblStartHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDaysHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOCNumberHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOBHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSNumberHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStart = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOCNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOB = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDaysHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOCNumberHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOBHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSNumberHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOCNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblStart, Me.lblEnd, Me.lblAmount, Me.lblDays, Me.lblDOCNumber, Me.lblDOB, Me.lblSSNumber, Me.txtComment})
        Me.Detail.Height = 0.4583333!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8631945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents, Me.lblTotalDays})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblStartHeader, Me.lblEndHeader, Me.lblDaysHeader, Me.lblAmountHeader, Me.lblDOCNumberHeader, Me.lblDOBHeader, Me.lblSSNumberHeader})
        Me.PageHeader.Height = 0.5819445!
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
        Me.lblSubTitle.Left = 1.75!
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
        Me.lblTitle.Left = 1.75!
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
        Me.Shape2.Left = 1.375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.75!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "ID"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.8125!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.4375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblStartHeader
        '
        Me.lblStartHeader.Height = 0.2!
        Me.lblStartHeader.HyperLink = Nothing
        Me.lblStartHeader.Left = 5.9375!
        Me.lblStartHeader.Name = "lblStartHeader"
        Me.lblStartHeader.Style = "text-align: center"
        Me.lblStartHeader.Text = "Start"
        Me.lblStartHeader.Top = 0.375!
        Me.lblStartHeader.Width = 0.53125!
        '
        'lblEndHeader
        '
        Me.lblEndHeader.Height = 0.2!
        Me.lblEndHeader.HyperLink = Nothing
        Me.lblEndHeader.Left = 6.75!
        Me.lblEndHeader.Name = "lblEndHeader"
        Me.lblEndHeader.Style = "text-align: center"
        Me.lblEndHeader.Text = "End"
        Me.lblEndHeader.Top = 0.375!
        Me.lblEndHeader.Width = 0.53125!
        '
        'lblDaysHeader
        '
        Me.lblDaysHeader.Height = 0.2!
        Me.lblDaysHeader.HyperLink = Nothing
        Me.lblDaysHeader.Left = 7.421875!
        Me.lblDaysHeader.Name = "lblDaysHeader"
        Me.lblDaysHeader.Style = "text-align: right"
        Me.lblDaysHeader.Text = "Days"
        Me.lblDaysHeader.Top = 0.375!
        Me.lblDaysHeader.Width = 0.4375!
        '
        'lblAmountHeader
        '
        Me.lblAmountHeader.Height = 0.2!
        Me.lblAmountHeader.HyperLink = Nothing
        Me.lblAmountHeader.Left = 8.125!
        Me.lblAmountHeader.Name = "lblAmountHeader"
        Me.lblAmountHeader.Style = "text-align: right"
        Me.lblAmountHeader.Text = "Amount"
        Me.lblAmountHeader.Top = 0.375!
        Me.lblAmountHeader.Width = 0.6875!
        '
        'lblDOCNumberHeader
        '
        Me.lblDOCNumberHeader.Height = 0.2!
        Me.lblDOCNumberHeader.HyperLink = Nothing
        Me.lblDOCNumberHeader.Left = 3.3125!
        Me.lblDOCNumberHeader.Name = "lblDOCNumberHeader"
        Me.lblDOCNumberHeader.Style = "text-align: center"
        Me.lblDOCNumberHeader.Text = "DOC#"
        Me.lblDOCNumberHeader.Top = 0.375!
        Me.lblDOCNumberHeader.Width = 0.53125!
        '
        'lblDOBHeader
        '
        Me.lblDOBHeader.Height = 0.2!
        Me.lblDOBHeader.HyperLink = Nothing
        Me.lblDOBHeader.Left = 4.1875!
        Me.lblDOBHeader.Name = "lblDOBHeader"
        Me.lblDOBHeader.Style = "text-align: center"
        Me.lblDOBHeader.Text = "DOB"
        Me.lblDOBHeader.Top = 0.375!
        Me.lblDOBHeader.Width = 0.53125!
        '
        'lblSSNumberHeader
        '
        Me.lblSSNumberHeader.Height = 0.2!
        Me.lblSSNumberHeader.HyperLink = Nothing
        Me.lblSSNumberHeader.Left = 5.0625!
        Me.lblSSNumberHeader.Name = "lblSSNumberHeader"
        Me.lblSSNumberHeader.Style = "text-align: center"
        Me.lblSSNumberHeader.Text = "SS#"
        Me.lblSSNumberHeader.Top = 0.375!
        Me.lblSSNumberHeader.Width = 0.53125!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.875!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: top; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 2.3125!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.8125!
        '
        'lblStart
        '
        Me.lblStart.Height = 0.2!
        Me.lblStart.HyperLink = Nothing
        Me.lblStart.Left = 5.8125!
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblStart.Text = "12/31/2005"
        Me.lblStart.Top = 0.0!
        Me.lblStart.Width = 0.8125!
        '
        'lblEnd
        '
        Me.lblEnd.Height = 0.2!
        Me.lblEnd.HyperLink = Nothing
        Me.lblEnd.Left = 6.625!
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblEnd.Text = "12/31/2005"
        Me.lblEnd.Top = 0.0!
        Me.lblEnd.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 7.875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblAmount.Text = "$99999999.99"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.938!
        '
        'lblDays
        '
        Me.lblDays.Height = 0.2!
        Me.lblDays.HyperLink = Nothing
        Me.lblDays.Left = 7.4375!
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblDays.Text = "123"
        Me.lblDays.Top = 0.0!
        Me.lblDays.Width = 0.375!
        '
        'lblDOCNumber
        '
        Me.lblDOCNumber.Height = 0.2!
        Me.lblDOCNumber.HyperLink = Nothing
        Me.lblDOCNumber.Left = 3.1875!
        Me.lblDOCNumber.Name = "lblDOCNumber"
        Me.lblDOCNumber.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDOCNumber.Text = "DOC#"
        Me.lblDOCNumber.Top = 0.0!
        Me.lblDOCNumber.Width = 0.8125!
        '
        'lblDOB
        '
        Me.lblDOB.Height = 0.2!
        Me.lblDOB.HyperLink = Nothing
        Me.lblDOB.Left = 4.052083!
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDOB.Text = "12/31/2005"
        Me.lblDOB.Top = 0.0!
        Me.lblDOB.Width = 0.8125!
        '
        'lblSSNumber
        '
        Me.lblSSNumber.Height = 0.2!
        Me.lblSSNumber.HyperLink = Nothing
        Me.lblSSNumber.Left = 4.875!
        Me.lblSSNumber.Name = "lblSSNumber"
        Me.lblSSNumber.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblSSNumber.Text = "SS#"
        Me.lblSSNumber.Top = 0.0!
        Me.lblSSNumber.Width = 0.9375!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.234375!
        Me.txtComment.Left = 0.875!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.1875!
        Me.txtComment.Width = 6.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.5!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.5625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.25!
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
        Me.lblPrintDate.Left = 0.3125!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.25!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.375!
        Me.Line1.X1 = 0.25!
        Me.Line1.X2 = 8.625!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 7.9375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.875!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.125!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: left"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.5625!
        '
        'lblTotalDays
        '
        Me.lblTotalDays.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalDays.Height = 0.2!
        Me.lblTotalDays.HyperLink = Nothing
        Me.lblTotalDays.Left = 4.6875!
        Me.lblTotalDays.Name = "lblTotalDays"
        Me.lblTotalDays.Style = "text-align: right"
        Me.lblTotalDays.Text = "Total"
        Me.lblTotalDays.Top = 0.0625!
        Me.lblTotalDays.Width = 3.25!
        '
        'rptPerDiemResidentsDetails
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.885417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDaysHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOCNumberHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOBHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSNumberHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOCNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
	''' <summary>
	''' Runs once per page, after that page's header and detail rows have been formatted.
	''' </summary>
	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
		' The footer is the only place the page number advances. While the first page header is
		' formatted the counter is still 0.
		_iPageNumber += 1

		ReportFooterSettings(lblSiteName)


		' The total page count comes from txtPageCount, placed right after this label.
		lblPage.Text = "Page " & _iPageNumber & " of "
		' Uses the date the report is run, not any date from the data.
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

	End Sub

    ''' <summary>
    ''' Totals and the page counter are reset here so a rerun of the same instance starts from zero.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The Format handlers and FetchData carry state between calls, so these fields are cleared
        ' before any section is formatted.
        _TotalAmount = 0
        _NumResidents = 0
        _TotalDays = 0
        _iPageNumber = 0
        _Shade = False

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        _Residents.Clear()
        ' Uses an empty filter with a start date sort in place of any per-resident filter left by
        ' FetchData, before residents are gathered from the entries.
        _PerDiemList.ActivateFilter("", "DateStart ASC")
        ' Forces the first FetchData call into the branch that takes the first resident.
        _PerDiemEnumerator = Nothing

        Dim oPerDiem As PerDiem
        For Each oPerDiem In _PerDiemList
            ' Checking the loaded list first keeps a resident with several entries from being
            ' loaded twice. Each resident appears once, so the footer count is people, not
            ' entries.
            If _Residents.Find(oPerDiem.EntityID) Is Nothing Then
                ' Looks the resident up by entity ID and adds it to _Residents, so Find succeeds
                ' for the same ID on later entries.
                _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, oPerDiem.EntityID)
            End If
        Next

        ' Sorts residents by name before the enumerator is taken, so detail rows come out in that
        ' order.
        _Residents.ActivateFilter("", "LastName ASC, FirstName ASC")
        _ResidentEnumerator = _Residents.GetEnumerator

    End Sub

	''' <summary>
	''' The page header repeats the column titles; on page one it runs before any footer, so the
	''' counter is still 0.
	''' </summary>
	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header; later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' With this option the birth date is hidden, and the ID column shows only when the federal
        ' ID is requested.
        If GlobalSettings.UserOptions.RemoveSSNDoBFromPerDiemReport Then
            lblDOBHeader.Visible = False
            If _bIncludeFedId Then
                lblSSNumberHeader.Visible = True
            Else
                lblSSNumberHeader.Visible = False
            End If
        End If


        ' From the second page on, the title is repeated here because the report header, which
        ' carries it on page one, prints only once.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

	End Sub

    ''' <summary>
    ''' Runs once, before the first page header, so the visibility set here holds for the whole
    ''' report unless a later handler overrides it.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' Set once per report. When the federal ID is shown, the birth date column and the comment
        ' line are hidden for every row.
        lblDOBHeader.Visible = Not (_bIncludeFedId)
        lblDOB.Visible = Not (_bIncludeFedId)
        txtComment.Visible = Not (_bIncludeFedId)

        If _bIncludeFedId Then
            ' Relabels the column to match the FederalID value chosen in the detail rows.
            lblSSNumberHeader.Text = "Fed ID#"
        End If

    End Sub

    ''' <summary>
    ''' Runs after each FetchData that reported a record, using the resident and entry that call
    ''' selected.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' FetchData clears both at the end of data, so there is nothing to print.
        If _Resident Is Nothing Then
            Exit Sub
        End If
        If _PerDiemEntry Is Nothing Then
            Exit Sub
        End If

        ' Clears the per-row text so nothing from the previous resident shows if a later
        ' assignment is skipped.
        lblSSNumber.Text = String.Empty
        lblDOCNumber.Text = String.Empty
        txtComment.Text = String.Empty

        ' Repeats the page header rule for the row cells, overriding the visibility
        ' ReportHeader_Format set for the birth date.
        If GlobalSettings.UserOptions.RemoveSSNDoBFromPerDiemReport Then
            lblDOB.Visible = False
            If _bIncludeFedId Then
                lblSSNumber.Visible = True
            Else
                lblSSNumber.Visible = False
            End If
        End If

        ' _Shade starts False, so the first row is white and rows then alternate with light grey.
        If _Shade Then
            Detail.BackColor = Color.FromArgb(240, 240, 240)
        Else
            Detail.BackColor = Color.White
        End If
        _Shade = Not _Shade

        lblID.Text = _Resident.ResidentIDString
        lblName.Text = _Resident.Name
        lblDOCNumber.Text = _Resident.DOCNumber
        ' Birth dates in 1850 or earlier are treated as unset and left blank.
        If _Resident.Birthday.Year > 1850 Then
            lblDOB.Text = _Resident.Birthday
        Else
            lblDOB.Text = String.Empty
        End If

        ' Matches the column heading chosen in ReportHeader_Format.
        If _bIncludeFedId Then
            lblSSNumber.Text = _Resident.FederalID
        Else
            lblSSNumber.Text = _Resident.SocialSecurityID
        End If
        txtComment.Text = _Resident.Comment

        ' Show the perdiem date that fits within the desired report range
        lblStart.Text = _PerDiemEntry.DateStart.ToShortDateString


        Dim datStart As Date
        Dim datEnd As Date
        ' Clips the entry to the report range. An open entry runs to the report end date. For
        ' example, a range of 3/1 to 3/31 and a closed entry of 2/20 to 3/10 give 3/1 to 3/10.
        If _PerDiemEntry.DateStart < _StartDate Then
            ' An entry that began before the range is charged only from the range start.
            datStart = _StartDate
        Else
            datStart = _PerDiemEntry.DateStart
        End If

        If _PerDiemEntry.IsClosed Then
            If _PerDiemEntry.DateEnd > _EndDate Then
                datEnd = _EndDate
            Else
                datEnd = _PerDiemEntry.DateEnd
            End If
        Else
            ' An entry still open is charged up to the report end date.
            datEnd = _EndDate
        End If

        Dim lAmount As Integer
        Dim lDays As Integer
        lblStart.Text = datStart.ToShortDateString
        lblEnd.Text = datEnd.ToShortDateString
        ' Days are counted inclusively. 3/1 to 3/10 is a 9-day span, plus 1, giving 10 days. At a
        ' rate of 50 that is 500.
        Dim tsDays As TimeSpan = datEnd.Subtract(datStart)
        If GlobalSettings.UserOptions.PerDiemChargeEndDate AndAlso datStart.Month <> datEnd.Month And datStart.Day <> datEnd.Day And datStart.Year <> datEnd.Year Then
            lDays = tsDays.Days + 2
        Else
            lDays = tsDays.Days + 1
        End If
        lblDays.Text = lDays
        ' Integer product: for example 10 days at a rate of 45 gives 450.
        lAmount = lDays * _PerDiemRate
        lblAmount.Text = MoneyFormat(lAmount)

        ' Only printed rows are added, so the footer totals always match the detail rows.
        _TotalAmount += lAmount
        _TotalDays += lDays

    End Sub

    ''' <summary>
    ''' Drives the detail rows. Each row is one per diem entry of the current resident. When that
    ''' resident's entries run out, or on the first call, it moves to the next resident and
    ''' refilters the entry list. The report ends when no residents remain.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Must always check to see if we are at the end of the per diem dates
        If _PerDiemEnumerator Is Nothing OrElse _PerDiemEnumerator.MoveNext = False Then
            ' Reached on the first call or once the current resident's entries are exhausted.
            If _ResidentEnumerator.MoveNext Then
                eArgs.EOF = False
                _Resident = _ResidentEnumerator.Current
                ' Counted only when a resident is taken, so the footer shows people rather than
                ' rows.
                _NumResidents += 1
                ' Refiltering replaces the view the entry enumerator walks, so a new enumerator is
                ' taken right after. Residents were gathered from these entries, so each one is
                ' expected to match at least one entry.
                _PerDiemList.ActivateFilter("EntityID = " & _Resident.EntityID, "DateStart ASC")
                _PerDiemEnumerator = _PerDiemList.GetEnumerator
                _PerDiemEnumerator.MoveNext()
                _PerDiemEntry = _PerDiemEnumerator.Current
            Else
                ' Clearing both fields makes Detail_Format print nothing if it still runs after
                ' the end of data.
                eArgs.EOF = True
                _Resident = Nothing
                _PerDiemEntry = Nothing
            End If
        Else
            ' The same resident continues with its next entry; the resident enumerator is not
            ' moved.
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
            _PerDiemEntry = _PerDiemEnumerator.Current
        End If

    End Sub

    ''' <summary>
    ''' Runs after the last detail row, when the totals from Detail_Format are complete.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        ' Counts residents, not per diem entries.
        lblNumResidents.Text = _NumResidents & " Residents"
        lblTotalDays.Text = _TotalDays
    End Sub
End Class
