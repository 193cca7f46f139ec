' Builds a section report with one line per job assignment of each resident in Residents, showing
' ID, name, location and job name, with a marker for closed or inactive residents. The caller
' assigns Residents, which creates the enumerator, and may set ResidentHash, Title, SubTitle and
' the column flags before the run. FetchData and Detail_Format share _Resident, _JobCount and
' _MoveNext. The fetch holds a resident in place while it has jobs left, and each detail format
' prints the job at _JobCount and decides whether the next fetch advances. The page footer counts
' pages, the page header reads that count, and the report footer prints how many residents were
' shown.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptResidentBalanceJobs
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

#Region "Self-Defined Variables"
    ''' <summary>
    ''' Also exposed through Residents; assigning this field directly does not create the enumerator
    ''' that FetchData reads.
    ''' </summary>
    Public _Residents As New FinancialEntityList 'resident data set to be printed on the report
    ''' <summary>
    ''' Keyed by EntityID, with values compared against Transaction.TransactionType members; a
    ''' missing key reads as Nothing, which sends Detail_Format to the resident's IsActive flag
    ''' instead.
    ''' </summary>
    Private _ResidentHash As Hashtable
    ''' <summary>
    ''' Set by FetchData to the resident being printed and cleared to Nothing at the end, which
    ''' makes Detail_Format do nothing.
    ''' </summary>
    Dim _Resident As FinancialEntity 'The individual resident being monitored
    Dim _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Counts residents with at least one printed job; ReportFooter_Format shows it as the account
    ''' total.
    ''' </summary>
    Dim _TotalResidents As Integer = 0
    ''' <summary>
    ''' Index into the current resident's job assignments; FetchData sets it back to 0 each time it
    ''' takes a new resident.
    ''' </summary>
    Dim _JobCount As Integer = 0
    ''' <summary>
    ''' Starts True so the first fetch advances to the first resident.
    ''' </summary>
    Dim _MoveNext As Boolean = True
    Dim _tmpTransactions As New TransactionList 'collection of transactions to be printed
    ''' <summary>
    ''' Raised by each page footer format, so it still holds 0 while the header of page 1 formats.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""
#End Region

    Private WithEvents ReportHeader As SectionReportModel.ReportHeader
    Private WithEvents PageHeader As SectionReportModel.PageHeader
    Private WithEvents Detail As SectionReportModel.Detail
    Private WithEvents PageFooter As SectionReportModel.PageFooter
    Private WithEvents ReportFooter As SectionReportModel.ReportFooter
    Private lblTitle As SectionReportModel.Label
    Private Shape2 As SectionReportModel.Shape
    Private Shape3 As SectionReportModel.Shape
    Private Shape4 As SectionReportModel.Shape
    Private Shape5 As SectionReportModel.Shape
    Private Shape8 As SectionReportModel.Shape
    Private Shape11 As SectionReportModel.Shape
    Private Shape12 As SectionReportModel.Shape
    Private Shape13 As SectionReportModel.Shape
    Private Shape1 As SectionReportModel.Shape
    Private lblSubTitle As SectionReportModel.Label
    Private lblTitlePerPage As SectionReportModel.Label
    Private Shape14 As SectionReportModel.Shape
    Private lblIDLabel As SectionReportModel.Label
    Private Label8 As SectionReportModel.Label
    Private lblJob As SectionReportModel.Label
    Private Line2 As SectionReportModel.Line
    Private Line3 As SectionReportModel.Line
    Private lblLocationHeader As SectionReportModel.Label
    Private lblName As SectionReportModel.Label
    Private lblID As SectionReportModel.Label
    Private lblAmount As SectionReportModel.Label
    Private lblClosed As SectionReportModel.Label
    Private lblLocation As SectionReportModel.Label
    Private lblSiteName As SectionReportModel.Label
    Private Line1 As SectionReportModel.Line
    Private lblPage As SectionReportModel.Label
    Private txtPageCount As SectionReportModel.TextBox
    Private lblPrintDate As SectionReportModel.Label
    Private lblResidentCount As SectionReportModel.Label

#Region "Properties"
    ''' <summary>
    ''' Optional; when left Nothing, the closed marker is set from IsActive alone.
    ''' </summary>
    Public Property ResidentHash() As Hashtable
        Get
            Return _ResidentHash
        End Get
        Set(ByVal value As Hashtable)
            _ResidentHash = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reads the header label, so it reports the last value set, or the label's initial
    ''' visibility if none was set.
    ''' </summary>
    Public Property ShowLocationColumn() As Boolean
        Get
            Return (lblLocationHeader.Visible)
        End Get
        Set(ByVal value As Boolean)
            ' With the location column shown, the name runs from 1.1875 to 3.3125, where the
            ' location starts. Without it, the name widens into that space.
            If value Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                lblName.Size = New System.Drawing.SizeF(CType(2.125, Single), CType(0.2, Single))
            Else
                lblLocationHeader.Visible = False
                lblLocation.Visible = False
                ' 1.1875 + 3.8125 = 5.0, the left edge of the job column, so the name fills
                ' everything up to it.
                lblName.Size = New System.Drawing.SizeF(CType(3.8125, Single), CType(0.2, Single))
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shows or hides the ID in both the page header and each line; the name column keeps its
    ''' position either way.
    ''' </summary>
    Public Property ShowIDColumn() As Boolean
        Get
            Return (lblID.Visible)
        End Get
        Set(ByVal value As Boolean)
            lblID.Visible = value
            lblIDLabel.Visible = value
        End Set
    End Property
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal iValue As FinancialEntityList)
            _Residents = iValue
            ' FetchData reads this enumerator, so the list must be assigned through this property
            ' before the report runs.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property
    ''' <summary>
    ''' Read by both header format handlers during the run, so it must be set before the report runs
    ''' to appear.
    ''' </summary>
    Public Property Title() As String
        Get
            Return (_sTitle)
        End Get
        Set(ByVal sValue As String)
            _sTitle = sValue
            ' Also names the generated document after the title.
            Me.Document.Name = sValue
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return (_sSubTitle)
        End Get
        Set(ByVal sValue As String)
            _sSubTitle = sValue
        End Set
    End Property
#End Region

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentBalanceJobs))
        Me.Detail = New SectionReportModel.Detail()
        Me.ReportHeader = New SectionReportModel.ReportHeader()
        Me.ReportFooter = New SectionReportModel.ReportFooter()
        Me.PageHeader = New SectionReportModel.PageHeader()
        Me.PageFooter = New SectionReportModel.PageFooter()
        Me.lblTitle = New SectionReportModel.Label()
        Me.Shape2 = New SectionReportModel.Shape()
        Me.Shape3 = New SectionReportModel.Shape()
        Me.Shape4 = New SectionReportModel.Shape()
        Me.Shape5 = New SectionReportModel.Shape()
        Me.Shape8 = New SectionReportModel.Shape()
        Me.Shape11 = New SectionReportModel.Shape()
        Me.Shape12 = New SectionReportModel.Shape()
        Me.Shape13 = New SectionReportModel.Shape()
        Me.Shape1 = New SectionReportModel.Shape()
        Me.lblSubTitle = New SectionReportModel.Label()
        Me.lblTitlePerPage = New SectionReportModel.Label()
        Me.Shape14 = New SectionReportModel.Shape()
        Me.lblIDLabel = New SectionReportModel.Label()
        Me.Label8 = New SectionReportModel.Label()
        Me.lblJob = New SectionReportModel.Label()
        Me.Line2 = New SectionReportModel.Line()
        Me.Line3 = New SectionReportModel.Line()
        Me.lblLocationHeader = New SectionReportModel.Label()
        Me.lblName = New SectionReportModel.Label()
        Me.lblID = New SectionReportModel.Label()
        Me.lblAmount = New SectionReportModel.Label()
        Me.lblClosed = New SectionReportModel.Label()
        Me.lblLocation = New SectionReportModel.Label()
        Me.lblSiteName = New SectionReportModel.Label()
        Me.Line1 = New SectionReportModel.Line()
        Me.lblPage = New SectionReportModel.Label()
        Me.txtPageCount = New SectionReportModel.TextBox()
        Me.lblPrintDate = New SectionReportModel.Label()
        Me.lblResidentCount = New SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblClosed, Me.lblLocation})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 1.228472!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New SectionReportModel.ARControl() {Me.lblResidentCount})
        Me.ReportFooter.Height = 0.2618056!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblIDLabel, Me.Label8, Me.lblJob, Me.Line2, Me.Line3, Me.lblLocationHeader})
        Me.PageHeader.Height = 0.6666667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.75!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape2.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape3.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.5!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape4.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape5.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.5!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape8.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.5!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape11.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape12.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.5!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape13.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape1.Style = SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.625!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.75!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.75!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.875!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 0.1875!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "text-align: center"
        Me.lblIDLabel.Text = "ID"
        Me.lblIDLabel.Top = 0.375!
        Me.lblIDLabel.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.1875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.125!
        '
        'lblJob
        '
        Me.lblJob.Height = 0.2!
        Me.lblJob.HyperLink = Nothing
        Me.lblJob.Left = 5.0!
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Style = "text-align: right"
        Me.lblJob.Text = "Job"
        Me.lblJob.Top = 0.375!
        Me.lblJob.Width = 1.9375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.9375!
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
        Me.Line3.Width = 6.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.9375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblLocationHeader
        '
        Me.lblLocationHeader.Height = 0.2!
        Me.lblLocationHeader.HyperLink = Nothing
        Me.lblLocationHeader.Left = 3.3125!
        Me.lblLocationHeader.Name = "lblLocationHeader"
        Me.lblLocationHeader.Style = ""
        Me.lblLocationHeader.Text = "Location"
        Me.lblLocationHeader.Top = 0.375!
        Me.lblLocationHeader.Width = 1.6875!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.1875!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 2.125!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.875!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.0!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 1.9375!
        '
        'lblClosed
        '
        Me.lblClosed.Height = 0.2!
        Me.lblClosed.HyperLink = Nothing
        Me.lblClosed.Left = 0.9375!
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.lblClosed.Text = "*"
        Me.lblClosed.Top = 0!
        Me.lblClosed.Width = 0.25!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 3.3125!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Width = 1.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.5625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.375!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.375!
        Me.Line1.X2 = 6.6875!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.6875!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.375!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = CType(4, SectionReportModel.SummaryType)
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.375!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 0.0625!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = "Total"
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 6.875!
        '
        'rptResidentBalanceJobs
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.979167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Page number is counted by footer formats. It is reset in ReportStart so a rerun starts
        ' again at 1. The text ends in "of " because txtPageCount sits right after it.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the date at the moment each footer is formatted, with no time part.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        ' The format helpers get the section objects themselves, once per run, before any section
        ' is laid out.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page header always shows on the first page; later pages follow the user option. The
        ' per-page title appears only from page 2, because the report header carries the title on
        ' page 1.
        If _iPageNumber = 0 Then
            ' This is page 1, because the footer that raises _iPageNumber has not yet formatted
            ' for it.
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' Nothing hides lblTitlePerPage again once it is shown, so every page after the first
        ' carries it.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' The subtitle stays hidden when it is empty.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If Not _Resident Is Nothing Then
            If Not _ResidentHash Is Nothing Then
                'this code is to identify any resident that has been closed or changed as of this report
                If _ResidentHash(_Resident.EntityID) = Transaction.TransactionType.Closing Or _ResidentHash(_Resident.EntityID) = Transaction.TransactionType.ResidentChange Then
                    Me.Detail.Visible = False
                    lblClosed.Visible = True
                ElseIf _ResidentHash(_Resident.EntityID) Is Nothing Then
                    If _Resident.IsActive Then
                        Me.Detail.Visible = True
                        lblClosed.Visible = False
                    Else
                        Me.Detail.Visible = False
                        lblClosed.Visible = True
                    End If
                Else
                    ' Any other stored transaction type counts as open.
                    Me.Detail.Visible = True
                    lblClosed.Visible = False
                End If
            End If
            ' These fields are filled on every call, even when the line ends up hidden.
            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            lblLocation.Text = _Resident.DisplayLocation
            '***************************************
            'Job Amount Changes - ported from 8.0
            '***************************************

            lblAmount.Text = "<None Assigned>"

            ' Visibility is reset here, so a line shows only if a job is found below. The hash
            ' checks above end up affecting only the closed marker.
            Me.Detail.Visible = False

            ' The assignment list is queried again for every line of the same resident and indexed
            ' by _JobCount, so the query must return the same order each time or jobs could repeat
            ' or be skipped.
            Dim jobAssignmentList = New JobAssignmentsList()
            Dim jobAssign As JobAssignment
            Dim resJobList = New ResidentWorkerJobList()
            ' Limited to the current facility, so assignments at other facilities produce no
            ' lines.
            jobAssignmentList.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, _Resident.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)

            ' _JobCount is the index of the job printed on this line. A resident with no
            ' assignments gets no visible line, and _MoveNext keeps its previous value so the next
            ' fetch moves on.
            If Not (_JobCount + 1 > jobAssignmentList.Count) Then
                ' The test above equals _JobCount < Count; with 2 jobs, indexes 0 and 1 print.
                jobAssign = jobAssignmentList.Item(_JobCount)
                ' The assignment gives only a JobID; the printed name comes from the first job
                ' found for that ID.
                resJobList.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByJobID, jobAssign.JobID, 0)
                Dim resJob As ResidentWorkerJob = resJobList.Item(0)
                lblAmount.Text = resJob.Name
                Me.Detail.Visible = True
                _JobCount += 1
                ' _MoveNext stays False until the last job has been printed. For example, with 3
                ' jobs the lines leave _JobCount at 1, 2 and 3, and only the third sets _MoveNext
                ' True.
                If _JobCount < jobAssignmentList.Count Then
                    _MoveNext = False
                Else
                    _MoveNext = True
                End If
            End If
            ' Without a hash, the closed marker depends on IsActive alone.
            If _ResidentHash Is Nothing Then
                If _Resident.IsActive Then
                    lblClosed.Visible = False
                Else
                    lblClosed.Visible = True
                End If
            End If
            ' The count is taken only on a resident's last job line, so a resident with 3 jobs
            ' adds 1, not 3. Residents with no jobs are hidden here and are not counted.
            If Me.Detail.Visible AndAlso _MoveNext Then _TotalResidents += 1
        End If
    End Sub
    ''' <summary>
    ''' Runs once per printed line, not once per resident. While _MoveNext is False the enumerator
    ''' is not advanced and EOF stays False, so the same resident is formatted again for its next
    ''' job. _JobCount restarts at 0 only when a new resident is taken.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' AndAlso keeps the enumerator from moving while _MoveNext is False, so a resident with
        ' jobs left is not skipped.
        If _MoveNext AndAlso _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
            _JobCount = 0
        Else
            ' Reached with _MoveNext True only once the enumerator has run out; an empty list ends
            ' here on the first fetch, and the footer then shows 0 Accounts.
            If _MoveNext Then
                'This ends the report.
                eArgs.EOF = True
                _Resident = Nothing
            Else
                ' Example: A has 2 jobs and B has none. Fetch 1 takes A, and its line prints job
                ' 0, leaving _MoveNext False. Fetch 2 lands here and job 1 prints, which sets
                ' _MoveNext True and counts A. Fetch 3 takes B, whose line is hidden, and fetch 4
                ' ends the report.
                eArgs.EOF = False
            End If
        End If
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' For example, three residents with 3, 1 and 0 jobs give four lines and the text 2
        ' Accounts.
        lblResidentCount.Text = _TotalResidents.ToString & " Accounts"
    End Sub
End Class
