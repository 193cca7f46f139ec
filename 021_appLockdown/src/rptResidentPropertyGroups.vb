' Prints one row per property group, showing how many resident items belong to that group and the
' sum of their amounts, then grand totals at the end. The caller sets PropertyGroupList,
' ResidentPropertyList, Title, Subtitle and ShowValue before running. ReportStart resets the
' counters and rewinds the group enumerator. FetchData then advances one group at a time, and
' Detail_Format queries the item list for that group and adds to the running totals, which the
' report footer prints. The page footer numbers pages through a counter kept in the report.
Imports libLockdown

''' <summary>
''' This is an unbound report with one detail row per property group, followed by quantity and value
''' totals.
''' </summary>
Public Class rptResidentPropertyGroups
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Holds the group that FetchData last advanced to, and Detail_Format reads it; it stays
    ''' Nothing until the first fetch succeeds.
    ''' </summary>
    Private _PropertyGroup As PropertyGroup
    Private _PropertyGroups As New PropertyGroupList
    ''' <summary>
    ''' Queried by group ID for each row. Both lists start empty, so a run without them set prints
    ''' no rows and zero totals.
    ''' </summary>
    Private _ResidentPropertyList As New ResidentPropertyList
    ''' <summary>
    ''' This is created in the PropertyGroupList setter and again at report start, so each run
    ''' reads the whole list.
    ''' </summary>
    Private _PropertyGroupEnumerator As PropertyGroupList.PropertyGroupEnumerator

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Private _iPageNumber As Integer = 0
    ''' <summary>
    ''' Grand totals summed across all rows. For example, rows of 2 items worth 35 and 3 items worth
    ''' 40 leave 5 and 75 for the footer.
    ''' </summary>
    Private _QtyTotal As Integer = 0
    Private _ValueTotal As Integer = 0
    Private _ShowValue As Boolean = True

    Public Property ResidentPropertyList As ResidentPropertyList
        Get
            Return _ResidentPropertyList
        End Get
        Set(value As ResidentPropertyList)
            _ResidentPropertyList = value
        End Set
    End Property

    Public Property PropertyGroupList As PropertyGroupList
        Get
            Return _PropertyGroups
        End Get
        Set(value As PropertyGroupList)
            ' Replacing the list also restarts iteration on the new list, though ReportStart
            ' rewinds it again before any row is fetched.
            _PropertyGroups = value
            _PropertyGroupEnumerator = _PropertyGroups.GetEnumerator
        End Set
    End Property

    Public Property Title As String
        Set(value As String)
            _sTitle = value
        End Set
        Get
            Return _sTitle
        End Get
    End Property

    Public Property Subtitle As String
        Set(value As String)
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property
    Public Property ShowValue As Boolean
        Get
            Return _ShowValue
        End Get
        Set(value As Boolean)
            _ShowValue = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the sections and controls only; data, titles and the value switch are set through the
    ''' properties afterwards, before the report runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Dim WithEvents ReportHeader As  GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Dim WithEvents PageHeader As  GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Dim WithEvents Detail As  GrapeCity.ActiveReports.SectionReportModel.Detail
    Dim WithEvents PageFooter As  GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Dim WithEvents ReportFooter As  GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Dim Shape22 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim lblSubTitle As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblTitle As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim Shape14 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape15 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape16 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape17 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape18 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape19 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape20 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Shape21 As  GrapeCity.ActiveReports.SectionReportModel.Shape
    Dim Label16 As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim Label10 As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblValueHDR As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim Line2 As  GrapeCity.ActiveReports.SectionReportModel.Line
    Dim Line3 As  GrapeCity.ActiveReports.SectionReportModel.Line
    Dim Label23 As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblValue As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblGroup As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblQty As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblSiteName As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim Line1 As  GrapeCity.ActiveReports.SectionReportModel.Line
    Dim lblPage As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim txtPageCount As  GrapeCity.ActiveReports.SectionReportModel.TextBox
    Dim lblPrintDate As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim Line4 As  GrapeCity.ActiveReports.SectionReportModel.Line
    Dim lblValueTotal As  GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblQtyTotal As  GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentPropertyGroups))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape17 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblValueHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroup = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblValueTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValueHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValueTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblValue, Me.lblGroup, Me.lblQty})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape22, Me.lblSubTitle, Me.lblTitle, Me.Shape14, Me.Shape15, Me.Shape16, Me.Shape17, Me.Shape18, Me.Shape19, Me.Shape20, Me.Shape21})
        Me.ReportHeader.Height = 1.15625!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.lblValueTotal, Me.lblQtyTotal})
        Me.ReportFooter.Height = 0.2708333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label16, Me.Label10, Me.lblValueHDR, Me.Line2, Me.Line3, Me.Label23})
        Me.PageHeader.Height = 0.1875!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2909722!
        Me.PageFooter.Name = "PageFooter"
        '
        'Shape22
        '
        Me.Shape22.Height = 0.5!
        Me.Shape22.Left = 0.0625!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape22.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape22.Top = 0.0625!
        Me.Shape22.Width = 8.875!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.5625!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.875!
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
        Me.lblTitle.Left = 1.125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 6.8125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Height = 0.075!
        Me.Shape14.Left = 0.125!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape14.Top = 0.125!
        Me.Shape14.Width = 0.0625!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape15.Height = 0.075!
        Me.Shape15.Left = 0.125!
        Me.Shape15.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape15.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape15.Top = 0.25!
        Me.Shape15.Width = 0.0625!
        '
        'Shape16
        '
        Me.Shape16.Height = 0.075!
        Me.Shape16.Left = 0.25!
        Me.Shape16.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape16.Name = "Shape16"
        Me.Shape16.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape16.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape16.Top = 0.25!
        Me.Shape16.Width = 0.0625!
        '
        'Shape17
        '
        Me.Shape17.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape17.Height = 0.075!
        Me.Shape17.Left = 0.125!
        Me.Shape17.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape17.Name = "Shape17"
        Me.Shape17.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape17.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape17.Top = 0.375!
        Me.Shape17.Width = 0.0625!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Height = 0.0625!
        Me.Shape18.Left = 8.8125!
        Me.Shape18.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape18.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape18.Top = 0.375!
        Me.Shape18.Width = 0.0625!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Height = 0.0625!
        Me.Shape19.Left = 8.8125!
        Me.Shape19.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape19.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape19.Top = 0.25!
        Me.Shape19.Width = 0.0625!
        '
        'Shape20
        '
        Me.Shape20.Height = 0.0625!
        Me.Shape20.Left = 8.6875!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape20.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape20.Top = 0.25!
        Me.Shape20.Width = 0.0625!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape21.Height = 0.075!
        Me.Shape21.Left = 8.8125!
        Me.Shape21.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape21.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape21.Top = 0.125!
        Me.Shape21.Width = 0.0625!
        '
        'Label16
        '
        Me.Label16.Height = 0.1875!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.0625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "background-color: WhiteSmoke"
        Me.Label16.Text = ""
        Me.Label16.Top = 0.0!
        Me.Label16.Width = 8.875!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.0625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "Group"
        Me.Label10.Top = 0.0!
        Me.Label10.Width = 1.125!
        '
        'lblValueHDR
        '
        Me.lblValueHDR.Height = 0.1875!
        Me.lblValueHDR.HyperLink = Nothing
        Me.lblValueHDR.Left = 8.125!
        Me.lblValueHDR.Name = "lblValueHDR"
        Me.lblValueHDR.Style = "text-align: right"
        Me.lblValueHDR.Text = "Value"
        Me.lblValueHDR.Top = 0.0!
        Me.lblValueHDR.Width = 0.8125!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1875!
        Me.Line2.Width = 8.875!
        Me.Line2.X1 = 8.9375!
        Me.Line2.X2 = 0.0625!
        Me.Line2.Y1 = 0.1875!
        Me.Line2.Y2 = 0.1875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0!
        Me.Line3.Width = 8.875!
        Me.Line3.X1 = 8.9375!
        Me.Line3.X2 = 0.0625!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.0!
        '
        'Label23
        '
        Me.Label23.Height = 0.1875!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 7.0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = "Qty"
        Me.Label23.Top = 0.0!
        Me.Label23.Width = 0.8125!
        '
        'lblValue
        '
        Me.lblValue.Height = 0.1875!
        Me.lblValue.HyperLink = Nothing
        Me.lblValue.Left = 7.875!
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Style = "text-align: right"
        Me.lblValue.Text = "Value"
        Me.lblValue.Top = 0.0!
        Me.lblValue.Width = 1.072917!
        '
        'lblGroup
        '
        Me.lblGroup.Height = 0.1875!
        Me.lblGroup.HyperLink = Nothing
        Me.lblGroup.Left = 0.0625!
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Style = ""
        Me.lblGroup.Text = "Group"
        Me.lblGroup.Top = 0.0!
        Me.lblGroup.Width = 1.6875!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.1875!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 6.739583!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 1.072917!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.6875!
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
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0!
        Me.Line4.Width = 8.875!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.9375!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.0!
        '
        'lblValueTotal
        '
        Me.lblValueTotal.Height = 0.1875!
        Me.lblValueTotal.HyperLink = Nothing
        Me.lblValueTotal.Left = 7.875!
        Me.lblValueTotal.Name = "lblValueTotal"
        Me.lblValueTotal.Style = "text-align: right"
        Me.lblValueTotal.Text = "Value"
        Me.lblValueTotal.Top = 0.0!
        Me.lblValueTotal.Width = 1.072917!
        '
        'lblQtyTotal
        '
        Me.lblQtyTotal.Height = 0.1875!
        Me.lblQtyTotal.HyperLink = Nothing
        Me.lblQtyTotal.Left = 6.739583!
        Me.lblQtyTotal.Name = "lblQtyTotal"
        Me.lblQtyTotal.Style = "text-align: right"
        Me.lblQtyTotal.Text = "Qty"
        Me.lblQtyTotal.Top = 0.0!
        Me.lblQtyTotal.Width = 1.072917!
        '
        'rptResidentPropertyGroups
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.989583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
            "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValueHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValueTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The report footer formats after every detail row, so the totals are complete here.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        Me.lblQtyTotal.Text = _QtyTotal
        ' The quantity prints as a plain number, while the value goes through the shared money
        ' formatter, the same one the detail rows use.
        Me.lblValueTotal.Text = MoneyFormat(_ValueTotal)

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' The title is copied as it stands, so an empty title leaves the title label blank rather
        ' than hidden.
        Me.lblTitle.Text = _sTitle

        ' An empty subtitle keeps the label hidden, so no blank line shows under the title.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The page number is counted here because each page prints one footer. The page-count box
        ' to the right of this label completes text such as "Page 2 of 5".
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        ' ReportStart clears the counter, so numbering restarts at 1 on each run.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date uses the machine's short date format on the day the page is rendered.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Without a fetched group, the row labels keep their design text.
        If _PropertyGroup Is Nothing Then Return

        Dim ValueTemp As Object
        Dim iValue As Integer
        Dim Temp As Object
        Dim iRecordTotal As Integer

        Me.lblGroup.Text = _PropertyGroup.GroupName


        ' SUM returns DBNull when no item belongs to the group, and the row then shows zero.
        ValueTemp = _ResidentPropertyList.Compute("SUM(Amount)", "PropertyGroupID = " & _PropertyGroup.PropertyGroupID)
        ' A group with items gives a number here; for example, amounts 10 and 25 under the current
        ' group ID sum to 35, which is added to the total and shown through MoneyFormat.
        If IsDBNull(ValueTemp) Then
            iValue = 0
        Else
            iValue = ValueTemp
        End If
        ' These running totals feed the report footer. ReportStart resets them so a rerun does not
        ' double them.
        _ValueTotal += iValue
        Me.lblValue.Text = MoneyFormat(iValue)

        ' The quantity is the number of matching items, and it is also zero when the group has
        ' none.
        Temp = _ResidentPropertyList.Compute("COUNT(Amount)", "PropertyGroupID = " & _PropertyGroup.PropertyGroupID)
        If IsDBNull(Temp) Then
            iRecordTotal = 0
        Else
            iRecordTotal = Temp
        End If
        _QtyTotal += iRecordTotal
        ' For the same group, two matching items give 2 here and add 2 to the footer quantity.
        Me.lblQty.Text = iRecordTotal


    End Sub

    ''' <summary>
    ''' Each MoveNext supplies one detail row. Setting EOF to True ends the detail section, so an
    ''' empty group list prints no rows.
    ''' </summary>
    Private Sub rptResidentPropertyGroups_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The enumerator must already exist here; ReportStart creates it before the first fetch.
        If _PropertyGroupEnumerator.MoveNext Then
            _PropertyGroup = _PropertyGroupEnumerator.Current
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

    ''' <summary>
    ''' Runs once before any row is fetched, so the counters and the enumerator start fresh for each
    ''' render.
    ''' </summary>
    Private Sub rptResidentPropertyGroups_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _QtyTotal = 0
        _ValueTotal = 0
        _iPageNumber = 0
        _PropertyGroupEnumerator = _PropertyGroups.GetEnumerator

        ' This hides the value column in the header, the rows and the footer together. Values are
        ' still summed into the total.
        If _ShowValue Then
            Me.lblValue.Visible = True
            Me.lblValueHDR.Visible = True
            Me.lblValueTotal.Visible = True
        Else
            Me.lblValue.Visible = False
            Me.lblValueHDR.Visible = False
            Me.lblValueTotal.Visible = False
        End If


        ' These section settings are applied after the value column's visibility is set, once per
        ' run.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

End Class
