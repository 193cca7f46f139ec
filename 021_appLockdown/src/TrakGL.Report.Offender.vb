' Defines a landscape GrapeCity section report that lays out general-ledger transaction rows. The
' report header holds a centred title inside a rounded frame with small square marks at each side.
' The page header shows column captions over a grey band between two rules, and the detail row
' places one field under each caption. The page footer carries a print date, a site name, the page
' number and a page count. The constructor builds every control, and ReportStart then passes three
' of the sections to the formatting helpers.
Imports CDS
Imports GrapeCity.ReportTools
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.PageReportModel



''' <summary>
''' Landscape section report whose columns run from 0.0625 to 9.625 inches, so they must stay within
''' the PrintWidth of 9.729167 inches.
''' </summary>
Public Class rptOffenderTrakGLDetails
	Inherits GrapeCity.ActiveReports.SectionReport

#Region " Class Level Variables "
	Private _iPageNumber As Long = 0
	''' <summary>
	''' Backing fields start as empty strings, so the getters return "" rather than Nothing until a
	''' value is assigned.
	''' </summary>
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""
#End Region
#Region " Public Properties "
	Public Property Title() As String
		Get
			Return (Me._sTitle)
		End Get
		Set(ByVal Value As String)
			Me._sTitle = Value
			' Besides storing the value, the setter renames the underlying Document, so the title
			' also becomes the document's name.
			Document.Name = Value
		End Set
	End Property
	Public Property SubTitle() As String
		Get
			Return (Me._sSubTitle)
		End Get
		Set(ByVal Value As String)
			' Only stored here; lblSubTitle is built hidden, so assigning this does not by itself
			' show anything.
			Me._sSubTitle = Value
		End Set
	End Property
#End Region
	''' <summary>
	''' Section and control fields stay Nothing until InitializeComponent assigns them, so anything
	''' touching them must run after this.
	''' </summary>
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	''' <summary>
	''' The order of the Sections.Add calls at the end of InitializeComponent sets the print order:
	''' report header, page header, detail, page footer, report footer.
	''' </summary>
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
	''' <summary>
	''' Each detail field shares Left and Width with its page-header title. For example, lblCR and
	''' Label12 both sit at 8.8125 with width 0.8125, so move each pair together.
	''' </summary>
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
	''' <summary>
	''' Has a height of 0.25 but no controls, so it only adds blank space after the last detail row.
	''' </summary>
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Runs from 2.114583 to 7.614583 (Left plus Width 5.5), which lies inside Shape1's frame from
    ''' 1.677083 to 7.989583.
    ''' </summary>
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The small shapes sit in pairs at Left 1.739583 and 1.864583, and at 7.739583 and 7.864583.
    ''' Shape4 and Shape12 get no BackColor, so they draw as outlines beside the filled ones.
    ''' </summary>
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' A hidden "Subtitle" label at the top of the page header, separate from lblSubTitle in the
    ''' report header.
    ''' </summary>
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Spans Top 0.5625 to 0.75 (0.5625 + 0.1875), exactly between Line3 and Line4, so the captions
    ''' sit on a grey band between the two rules.
    ''' </summary>
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Both rules run from X1 0.0625 to X2 9.625, matching Left plus Width (0.0625 + 9.5625).
    ''' </summary>
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDB As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAcctNo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblFund As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblOTAcct As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblInmateID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTransactionNo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Unlike the other detail fields, this one is a TextBox with no Style set.
    ''' </summary>
    Private lblInmateName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Runs from 0.625 to 8.9375. lblPrintDate starts at 0.625 and txtPageCount ends at 8.625 +
    ''' 0.3125 = 8.9375, so the footer text lines up with the rule's ends.
    ''' </summary>
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    ''' <summary>
    ''' Right-aligned and ending at 7.9375 + 0.6875 = 8.625, where txtPageCount begins, so the page
    ''' number sits directly before the total.
    ''' </summary>
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Uses the PageCount summary, so the total comes from the report engine and is not set here.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing


    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptOffenderTrakGLDetails))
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
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDB = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAcctNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFund = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOTAcct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransactionNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOTAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransactionNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCR, Me.lblDB, Me.lblAcctNo, Me.lblFund, Me.lblOTAcct, Me.lblInmateID, Me.lblDate, Me.lblTransactionNo, Me.lblInmateName})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label40, Me.Shape14, Me.Label12, Me.Label30, Me.Label19, Me.Label18, Me.Label17, Me.Label15, Me.Label13, Me.Label16, Me.Label11, Me.Line3, Me.Line4})
        Me.PageHeader.Height = 0.7604167!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.3534722!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 2.114583!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = false
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.114583!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.739583!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.739583!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.864583!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.739583!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.864583!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.864583!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.739583!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.864583!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.677083!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'Label40
        '
        Me.Label40.Height = 0.375!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 2.125!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "text-align: center"
        Me.Label40.Text = "Subtitle"
        Me.Label40.Top = 0.0!
        Me.Label40.Visible = false
        Me.Label40.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!,Single))
        Me.Shape14.Top = 0.5625!
        Me.Shape14.Width = 9.5625!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 8.8125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: left"
        Me.Label12.Text = "CR"
        Me.Label12.Top = 0.5625!
        Me.Label12.Width = 0.8125!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 7.9375!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "text-align: left"
        Me.Label30.Text = "DR"
        Me.Label30.Top = 0.5625!
        Me.Label30.Width = 0.8125!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 7.0!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: left"
        Me.Label19.Text = "Acct"
        Me.Label19.Top = 0.5625!
        Me.Label19.Width = 0.875!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 6.375!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: left"
        Me.Label18.Text = "Fund"
        Me.Label18.Top = 0.5625!
        Me.Label18.Width = 0.5625!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.5625!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: left"
        Me.Label17.Text = "OT Acct."
        Me.Label17.Top = 0.5625!
        Me.Label17.Width = 0.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 3.125!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: left"
        Me.Label15.Text = "Name"
        Me.Label15.Top = 0.5625!
        Me.Label15.Width = 2.375!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: left"
        Me.Label13.Text = "Inmate ID"
        Me.Label13.Top = 0.5625!
        Me.Label13.Width = 1.0!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 1.125!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: left"
        Me.Label16.Text = "Date"
        Me.Label16.Top = 0.5625!
        Me.Label16.Width = 0.875!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: left"
        Me.Label11.Text = "Transaction #"
        Me.Label11.Top = 0.5625!
        Me.Label11.Width = 1.0!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.5625!
        Me.Line3.Width = 9.5625!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 9.625!
        Me.Line3.Y1 = 0.5625!
        Me.Line3.Y2 = 0.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.75!
        Me.Line4.Width = 9.5625!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 9.625!
        Me.Line4.Y1 = 0.75!
        Me.Line4.Y2 = 0.75!
        '
        'lblCR
        '
        Me.lblCR.Height = 0.2!
        Me.lblCR.HyperLink = Nothing
        Me.lblCR.Left = 8.8125!
        Me.lblCR.Name = "lblCR"
        Me.lblCR.Style = "text-align: left"
        Me.lblCR.Text = "CR"
        Me.lblCR.Top = 0.0!
        Me.lblCR.Width = 0.8125!
        '
        'lblDB
        '
        Me.lblDB.Height = 0.2!
        Me.lblDB.HyperLink = Nothing
        Me.lblDB.Left = 7.9375!
        Me.lblDB.Name = "lblDB"
        Me.lblDB.Style = "text-align: left"
        Me.lblDB.Text = "DR"
        Me.lblDB.Top = 0.0!
        Me.lblDB.Width = 0.8125!
        '
        'lblAcctNo
        '
        Me.lblAcctNo.Height = 0.2!
        Me.lblAcctNo.HyperLink = Nothing
        Me.lblAcctNo.Left = 7.0!
        Me.lblAcctNo.Name = "lblAcctNo"
        Me.lblAcctNo.Style = "text-align: left"
        Me.lblAcctNo.Text = "Acct"
        Me.lblAcctNo.Top = 0.0!
        Me.lblAcctNo.Width = 0.875!
        '
        'lblFund
        '
        Me.lblFund.Height = 0.2!
        Me.lblFund.HyperLink = Nothing
        Me.lblFund.Left = 6.375!
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Style = "text-align: left"
        Me.lblFund.Text = "Fund"
        Me.lblFund.Top = 0.0!
        Me.lblFund.Width = 0.5625!
        '
        'lblOTAcct
        '
        Me.lblOTAcct.Height = 0.2!
        Me.lblOTAcct.HyperLink = Nothing
        Me.lblOTAcct.Left = 5.5625!
        Me.lblOTAcct.Name = "lblOTAcct"
        Me.lblOTAcct.Style = "text-align: left"
        Me.lblOTAcct.Text = "OT Acct."
        Me.lblOTAcct.Top = 0.0!
        Me.lblOTAcct.Width = 0.75!
        '
        'lblInmateID
        '
        Me.lblInmateID.Height = 0.2!
        Me.lblInmateID.HyperLink = Nothing
        Me.lblInmateID.Left = 2.0625!
        Me.lblInmateID.Name = "lblInmateID"
        Me.lblInmateID.Style = "text-align: left"
        Me.lblInmateID.Text = "Inmate ID"
        Me.lblInmateID.Top = 0.0!
        Me.lblInmateID.Width = 1.0!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: left"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.875!
        '
        'lblTransactionNo
        '
        Me.lblTransactionNo.Height = 0.2!
        Me.lblTransactionNo.HyperLink = Nothing
        Me.lblTransactionNo.Left = 0.0625!
        Me.lblTransactionNo.Name = "lblTransactionNo"
        Me.lblTransactionNo.Style = "text-align: left"
        Me.lblTransactionNo.Text = "Transaction #"
        Me.lblTransactionNo.Top = 0.0!
        Me.lblTransactionNo.Width = 1.0!
        '
        'lblInmateName
        '
        Me.lblInmateName.Height = 0.1875!
        Me.lblInmateName.Left = 3.125!
        Me.lblInmateName.Name = "lblInmateName"
        Me.lblInmateName.Text = "Jonathan Q. Sampleperson Jr."
        Me.lblInmateName.Top = 0.0!
        Me.lblInmateName.Width = 2.375!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 3.0!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.125!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.125!
        Me.Line1.Width = 8.3125!
        Me.Line1.X1 = 0.625!
        Me.Line1.X2 = 8.9375!
        Me.Line1.Y1 = 0.125!
        Me.Line1.Y2 = 0.125!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.125!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.125!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.125!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptOffenderTrakGLDetails
        '
        Me.MasterReport = false
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.729167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"),"Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;"& 
            " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit","Heading1","Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: "& 
            "bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit","Heading2","Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;"& 
            " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit","Heading3","Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOTAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransactionNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
	''' <summary>
	''' ReportStart fires once before any section is printed, so formatting applied here holds for
	''' every page.
	''' </summary>
	Private Sub rptOffenderTrakGLDetails_ReportStart(ByVal sender As System.Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
		' Each helper receives a section instance created in InitializeComponent. Detail and
		' ReportFooter get no formatting pass here.
		Call FormatHeader(Me.ReportHeader)
		Call FormatPageFooter(Me.PageFooter)
		Call FormatPageHeader(Me.PageHeader)
	End Sub

End Class
