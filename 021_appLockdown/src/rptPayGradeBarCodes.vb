' Prints a sheet of pay-grade barcodes, two per detail row, each under its job name, and ends with
' a single check-out barcode in the report footer. The caller sets Jobs, and usually Title and
' SubTitle, before running the report. FetchData walks the enumerator that the Jobs setter creates
' and keeps each item in _CurrentRow, which Detail_Format then splits into a left and a right
' column. _iPageNumber is shared by three handlers: ReportStart resets it, each page footer raises
' it, and the page header reads it to decide whether to repeat the title.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class rptPayGradeBarCodes
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape16 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape17 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblPageTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private barPaygradeID1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private txtJobName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private barPaygradeID2 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private txtJobName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private barCheckout As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private txtCheckout As GrapeCity.ActiveReports.SectionReportModel.TextBox

#Region " Properties "
    Private _Jobs As ArrayList = New ArrayList
    ''' <summary>
    ''' Assigned only in the Jobs setter, so it stays Nothing until Jobs is set, even though _Jobs
    ''' starts as an empty list.
    ''' </summary>
    Private _JobEnumerator As IEnumerator
    ''' <summary>
    ''' Holds the item FetchData fetched last, and is Nothing once the list is exhausted;
    ''' Detail_Format reads it right after each fetch.
    ''' </summary>
    Private _CurrentRow As ArrayList
    Private _iPageNumber As Int64 = 0
    ''' <summary>
    ''' Both texts default to empty, so an unset subtitle keeps lblSubTitle hidden rather than
    ''' showing its designer text.
    ''' </summary>
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' The getter returns the live list. Adding or removing items after the setter has run
    ''' invalidates the ArrayList enumerator, and the next MoveNext in FetchData then throws.
    ''' </summary>
    Property Jobs() As ArrayList
        Get
            Return _Jobs
        End Get
        Set(value As ArrayList)
            _Jobs = value
            ' FetchData reads only from this enumerator, so Jobs must be set before the report
            ' runs, and set again before a second run. Each item is one row: an ArrayList of one
            ' or two entries, each itself an ArrayList of job name then pay-grade code.
            _JobEnumerator = _Jobs.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Only stored here; it is read when the report header and page header format, so it must be
    ''' set before the report runs.
    ''' </summary>
    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property

    Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
            ' The subtitle also names the generated document.
            Me.Document.Name = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Builds the sections and controls only; no data is attached until Jobs is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Bar Code Settings "
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblPageTitle.Text = _sTitle

        ' The page header formats before the footer raises the counter. On page 1 the counter is
        ' still 0, so only the report header shows the title; from page 2 on the counter is at
        ' least 1 and the page header repeats it.
        If _iPageNumber > 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = False
        End If
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts footers, so page 3's footer shows 3.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' txtPageCount supplies the total after "of ", giving "Page 3 of 5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the current culture's short date, taken each time a page footer formats.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
#End Region

#Region " Report events "
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Resetting here keeps page numbers starting at 1 when the report is run again.
        _iPageNumber = 0

        ' ReportStart fires before any section formats, so these calls take effect on every page
        ' of the run.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub
#End Region

#Region " Section events "
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Reassigns the same fixed text the designer gives, so the check-out barcode always
        ' encodes this value.
        barCheckout.Text = "CHECKING-OUT"
    End Sub

#End Region

#Region " Details events "
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim oValues As ArrayList
        Dim oValues2 As ArrayList
        ' Hide everything first. A Nothing or empty row prints no detail, and a one-entry row
        ' leaves the right-hand column blank.
        Detail.Visible = False
        txtJobName1.Visible = False
        barPaygradeID1.Visible = False
        txtJobName2.Visible = False
        barPaygradeID2.Visible = False
        ' Worked cases: a row of two entries fills both columns, a row of one fills only the left,
        ' and an empty row or Nothing leaves the whole detail section hidden.
        If Not IsNothing(_CurrentRow) AndAlso _CurrentRow.Count > 0 Then
            Detail.Visible = True
            ' Each entry is read as job name at index 0 and pay-grade code at index 1. Entries
            ' past the second are ignored, so a three-entry row still prints only two barcodes.
            oValues = _CurrentRow(0)
            txtJobName1.Visible = True
            barPaygradeID1.Visible = True
            If _CurrentRow.Count > 1 Then
                oValues2 = _CurrentRow(1)
                txtJobName2.Visible = True
                barPaygradeID2.Visible = True
            End If
            ' The Visible flags set just above serve as the record of which entries exist. Because
            ' of this, oValues2 is read only when a second entry was present.
            If txtJobName1.Visible Then
                txtJobName1.Text = oValues(0)
                barPaygradeID1.Text = oValues(1)
            End If
            If txtJobName2.Visible Then
                txtJobName2.Text = oValues2(0)
                barPaygradeID2.Text = oValues2(1)
            End If
        End If
    End Sub

    Private Sub rptPayGradeBarCodes_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each enumerated item becomes one detail row. Setting EOF ends the detail rows so the
        ' report footer's check-out barcode prints.
        If _JobEnumerator.MoveNext() Then
            ' Current is an Object and is converted implicitly to ArrayList. An item of any other
            ' type throws here, before Detail_Format runs.
            _CurrentRow = _JobEnumerator.Current
            eArgs.EOF = False
        Else
            _CurrentRow = Nothing
            ' Setting EOF to True stops further fetches, and Detail_Format, if it runs again, sees
            ' Nothing and hides the section.
            eArgs.EOF = True
        End If
    End Sub
#End Region

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPayGradeBarCodes))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblPageTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.barPaygradeID1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.txtJobName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.barPaygradeID2 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.txtJobName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.barCheckout = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.txtCheckout = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.barPaygradeID1, Me.txtJobName1, Me.barPaygradeID2, Me.txtJobName2})
        Me.Detail.Height = 1.239583!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape14, Me.Shape15, Me.Shape16, Me.Shape17, Me.Shape18, Me.Shape19, Me.Shape20, Me.Shape21, Me.Shape22})
        Me.ReportHeader.Height = 0.78125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.barCheckout, Me.txtCheckout})
        Me.ReportFooter.Height = 1.239583!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPageTitle})
        Me.PageHeader.Height = 0.59375!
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Height = 0.075!
        Me.Shape14.Left = 0.125!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape16.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape17.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape17.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape17.Top = 0.375!
        Me.Shape17.Width = 0.0625!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Height = 0.075!
        Me.Shape18.Left = 6.25!
        Me.Shape18.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape18.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape18.Top = 0.375!
        Me.Shape18.Width = 0.075!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Height = 0.075!
        Me.Shape19.Left = 6.25!
        Me.Shape19.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape19.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape19.Top = 0.25!
        Me.Shape19.Width = 0.0625!
        '
        'Shape20
        '
        Me.Shape20.Height = 0.075!
        Me.Shape20.Left = 6.125!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape20.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape20.Top = 0.25!
        Me.Shape20.Width = 0.0625!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape21.Height = 0.075!
        Me.Shape21.Left = 6.25!
        Me.Shape21.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape21.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape21.Top = 0.125!
        Me.Shape21.Width = 0.0625!
        '
        'Shape22
        '
        Me.Shape22.Height = 0.5!
        Me.Shape22.Left = 0.0625!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape22.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape22.Top = 0.0625!
        Me.Shape22.Width = 6.3125!
        '
        'lblPageTitle
        '
        Me.lblPageTitle.Height = 0.5!
        Me.lblPageTitle.HyperLink = Nothing
        Me.lblPageTitle.Left = 0.5!
        Me.lblPageTitle.Name = "lblPageTitle"
        Me.lblPageTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblPageTitle.Text = "Title"
        Me.lblPageTitle.Top = 0.0625!
        Me.lblPageTitle.Width = 5.5!
        '
        'barPaygradeID1
        '
        Me.barPaygradeID1.Alignment = System.Drawing.StringAlignment.Near
        Me.barPaygradeID1.AutoSize = False
        Me.barPaygradeID1.BarWidth = 1.0!
        Me.barPaygradeID1.CheckSumEnabled = False
        Me.barPaygradeID1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barPaygradeID1.Height = 0.4375!
        Me.barPaygradeID1.Left = 0.4375!
        Me.barPaygradeID1.Name = "barPaygradeID1"
        Me.barPaygradeID1.Text = "PG1234567890"
        Me.barPaygradeID1.Top = 0.5!
        Me.barPaygradeID1.Visible = False
        Me.barPaygradeID1.Width = 2.6875!
        '
        'txtJobName1
        '
        Me.txtJobName1.Height = 0.2!
        Me.txtJobName1.Left = 0.4375!
        Me.txtJobName1.Name = "txtJobName1"
        Me.txtJobName1.Text = "Job Name: Paygrade Name"
        Me.txtJobName1.Top = 0.25!
        Me.txtJobName1.Visible = False
        Me.txtJobName1.Width = 2.6875!
        '
        'barPaygradeID2
        '
        Me.barPaygradeID2.Alignment = System.Drawing.StringAlignment.Near
        Me.barPaygradeID2.AutoSize = False
        Me.barPaygradeID2.BarWidth = 1.0!
        Me.barPaygradeID2.CheckSumEnabled = False
        Me.barPaygradeID2.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barPaygradeID2.Height = 0.4375!
        Me.barPaygradeID2.Left = 3.4375!
        Me.barPaygradeID2.Name = "barPaygradeID2"
        Me.barPaygradeID2.Text = "PG1234567890"
        Me.barPaygradeID2.Top = 0.5!
        Me.barPaygradeID2.Visible = False
        Me.barPaygradeID2.Width = 2.6875!
        '
        'txtJobName2
        '
        Me.txtJobName2.Height = 0.2!
        Me.txtJobName2.Left = 3.4375!
        Me.txtJobName2.Name = "txtJobName2"
        Me.txtJobName2.Text = "Job Name: Paygrade Name"
        Me.txtJobName2.Top = 0.25!
        Me.txtJobName2.Visible = False
        Me.txtJobName2.Width = 2.6875!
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
        Me.Line1.Height = 0!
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
        'barCheckout
        '
        Me.barCheckout.Alignment = System.Drawing.StringAlignment.Near
        Me.barCheckout.AutoSize = False
        Me.barCheckout.BarWidth = 1.0!
        Me.barCheckout.CheckSumEnabled = False
        Me.barCheckout.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barCheckout.Height = 0.4375!
        Me.barCheckout.Left = 0.4375!
        Me.barCheckout.Name = "barCheckout"
        Me.barCheckout.Text = "CHECKING-OUT"
        Me.barCheckout.Top = 0.5!
        Me.barCheckout.Width = 2.6875!
        '
        'txtCheckout
        '
        Me.txtCheckout.Height = 0.2!
        Me.txtCheckout.Left = 0.4375!
        Me.txtCheckout.Name = "txtCheckout"
        Me.txtCheckout.Text = "Check-out"
        Me.txtCheckout.Top = 0.25!
        Me.txtCheckout.Width = 2.6875!
        '
        'rptPayGradeBarCodes
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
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
        CType(Me.lblPageTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
