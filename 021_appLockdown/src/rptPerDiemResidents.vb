' Produces a per diem billing report for one period from a caller-supplied list of per diem
' entries. ReportStart sorts the entries, loads one resident record per distinct EntityID, and
' orders the residents by last and first name. FetchData then walks each resident's entries in
' start-date order and hands out one entry per detail row. Detail_Format clips each entry to
' StartDate–EndDate, charges the days at PerDiemRate, and adds to running totals that
' ReportFooter_Format prints. The page header and footer share a page counter that decides which
' headers show on the first page.
Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptPerDiemResidents
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Built fresh at every ReportStart from the entries' EntityIDs, so it only holds residents who
    ''' have at least one entry.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Outer cursor over the name-sorted residents. FetchData advances it only after the current
    ''' resident's entries run out.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _PerDiemList As New PerDiemList
    ''' <summary>
    ''' Inner cursor over the current resident's entries. ReportStart sets it to Nothing, which
    ''' FetchData reads as a signal to move to the next resident.
    ''' </summary>
    Private _PerDiemEnumerator As PerDiemList.PerDiemEnumerator
    ''' <summary>
    ''' Together with _Resident, this is the row Detail_Format prints. When both are Nothing,
    ''' Detail_Format writes nothing.
    ''' </summary>
    Private _PerDiemEntry As PerDiem

    Private _Customer As FinancialEntity
    Private _StartDate As Date
    Private _EndDate As Date

    ''' <summary>
    ''' ReportStart resets these totals, Detail_Format adds to them once per formatted row, and
    ''' ReportFooter_Format prints them.
    ''' </summary>
    Private _TotalAmount As Integer
    Private _NumResidents As Integer
    Private _TotalDays As Integer

    ''' <summary>
    ''' Whole-number daily rate, so each amount is an integer with no fractional part.
    ''' </summary>
    Private _PerDiemRate As Integer

    ''' <summary>
    ''' Incremented at the end of each page. While a page header formats, it holds the count of
    ''' pages already finished.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' ReportStart and FetchData call ActivateFilter on this same list object, so the filters act
    ''' on whatever list the caller assigned.
    ''' </summary>
    Public Property PerDiemEntries As PerDiemList
        Get
            Return _PerDiemList
        End Get
        Set(Value As PerDiemList)
            _PerDiemList = Value
        End Set
    End Property

    ''' <summary>
    ''' Multiplied by the charged days of each entry in Detail_Format.
    ''' </summary>
    Public Property PerDiemRate As Integer
        Get
            Return _PerDiemRate
        End Get
        Set(Value As Integer)
            _PerDiemRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Lower bound of the period. An entry starting earlier is charged from this date.
    ''' </summary>
    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get
        Set(Value As Date)
            _StartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Upper bound of the period. Open entries, and closed entries ending later, are charged up to
    ''' this date.
    ''' </summary>
    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get
        Set(Value As Date)
            _EndDate = Value
        End Set
    End Property

    Public Property Customer As FinancialEntity
        Get
            Return _Customer
        End Get
        Set(Value As FinancialEntity)
            _Customer = Value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal sNewTitle As String)
            _sTitle = sNewTitle
            ' Also sets the document name, so the output carries the title.
            Document.Name = sNewTitle
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal sNewSubTitle As String)
            _sSubTitle = sNewSubTitle
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        ' The counter is raised in the footer, so the page header on the first page still sees 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)

        ' The text ends with "of " because txtPageCount, placed to the right, supplies the total
        ' page count.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at format time, in the current culture's short date format.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    ''' <summary>
    ''' Runs before the first FetchData. FetchData depends on _ResidentEnumerator being set here, so
    ''' the resident list must be complete before the enumerator is taken.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles MyBase.ReportStart
        ' Reset here so that running the report again does not add onto the previous run's totals.
        _TotalAmount = 0
        _NumResidents = 0
        _TotalDays = 0

        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        'set up the resident table
        _Residents.Clear()
        ' An empty filter lets the loop below see every entry, including when a filter from an
        ' earlier run is still active.
        _PerDiemList.ActivateFilter("", "DateStart ASC")
        ' With no inner cursor, the first FetchData goes straight to the first resident.
        _PerDiemEnumerator = Nothing

        ' Loads each distinct resident once. Find checks the list first, so a resident with
        ' several entries triggers only one DBFind.
        For Each PDEntry In _PerDiemList
            If _Residents.Find(PDEntry.EntityID) Is Nothing Then
                _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, PDEntry.EntityID)
            End If
        Next
        ' Residents print in last-name, first-name order, and their entries are then read per
        ' resident in FetchData.
        _Residents.ActivateFilter("", "LastName ASC, FirstName ASC")
        ' The enumerator is taken after the name sort, so residents are fetched in name order.
        _ResidentEnumerator = _Residents.GetEnumerator()
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The title text is refreshed on every page. Its visibility is handled below.
        lblTitlePerPage.Text = _sTitle

        ' A value of 0 means the first page, where the header is always shown. Later pages follow
        ' ShowReportHeaderFooter.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' These headers are only ever set to False here, so they stay at the designer's visible
        ' default when the option is off.
        If GlobalSettings.UserOptions.RemoveSSNDoBFromPerDiemReport Then
            lblSSNHeader.Visible = False
            lblBirthdateHeader.Visible = False
        End If

        ' The per-page title appears from the second page on. The first page already shows the
        ' title in the report header.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' An empty subtitle leaves the label hidden, matching its designer default.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        'no formating until we reach the data stage
        If _Resident Is Nothing Then
            Exit Sub
        End If

        If _PerDiemEntry Is Nothing Then
            Exit Sub
        End If

        ' Hides the detail cells to match the headers hidden in PageHeader_Format, so the columns
        ' stay aligned.
        If GlobalSettings.UserOptions.RemoveSSNDoBFromPerDiemReport Then
            lblSSN.Visible = False
            lblBirthdate.Visible = False
        End If

        ' Every row repeats the resident's ID and name, so a resident with several entries appears
        ' on several rows.
        lblID.Text = _Resident.ResidentIDString
        lblName.Text = _Resident.Name

        lblStart.Text = _PerDiemEntry.DateStart.ToShortDateString
        lblSSN.Text = _Resident.SocialSecurityID
        ' Birthdays on or before 1/1/1900 print blank. The string is converted to a Date using the
        ' current culture.
        If _Resident.Birthday > "1/1/1900" Then
            lblBirthdate.Text = _Resident.Birthday.ToShortDateString
        Else
            lblBirthdate.Text = ""
        End If

        Dim StartDate As Date
        ' Clips the charged range to the report period. For example, an entry starting 2/20 in a
        ' 3/1–3/31 period is charged from 3/1.
        If _PerDiemEntry.DateStart < _StartDate Then
            StartDate = _StartDate
        Else
            StartDate = _PerDiemEntry.DateStart
        End If

        Dim EndDate As Date
        ' An entry that is not closed is charged through the end of the period.
        If _PerDiemEntry.IsClosed Then
            If _PerDiemEntry.DateEnd > _EndDate Then
                EndDate = _EndDate
            Else
                EndDate = _PerDiemEntry.DateEnd
            End If
        Else
            EndDate = _EndDate
        End If

        lblStart.Text = StartDate.ToShortDateString
        lblEnd.Text = EndDate.ToShortDateString

        ' Days come from GetDaysCharged over the clipped range, not from a plain date subtraction.
        Dim NumberOfDays As Integer = _PerDiemEntry.GetDaysCharged(StartDate, EndDate)
        ' The integer day count is converted implicitly to the label's text.
        lblDays.Text = NumberOfDays

        ' Whole-number amount. For example, 22 days at a rate of 50 gives 1100, and the same value
        ' is added to the report total.
        Dim Amount As Integer = NumberOfDays * _PerDiemRate

        lblAmount.Text = MoneyFormat(Amount)

        _TotalAmount += Amount
        _TotalDays += NumberOfDays
    End Sub

    ''' <summary>
    ''' Drives the data rows as a two-level walk, residents in the outer loop and each resident's
    ''' per diem entries in the inner one, so each call yields one entry. The first call sees
    ''' _PerDiemEnumerator as Nothing and starts on the first resident. _ResidentEnumerator must
    ''' already be set by ReportStart.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        'either we had no data, or we were at the end of our perdiem data for a resident
        If _PerDiemEnumerator Is Nothing OrElse _PerDiemEnumerator.MoveNext() = False Then
            'if the next resident (assumes _ResidentEnumerator has already been set)
            If _ResidentEnumerator.MoveNext() Then
                ' Setting EOF to False tells the engine another detail row follows.
                eArgs.EOF = False
                _Resident = _ResidentEnumerator.Current
                ' Counts residents, not rows. A resident with several entries adds one here.
                _NumResidents += 1

                'set up the new pd
                _PerDiemList.ActivateFilter("EntityID = " & _Resident.EntityID, "DateStart ASC")  'sort into the correct order for coding convenience
                _PerDiemEnumerator = _PerDiemList.GetEnumerator()

                ' The MoveNext result is not checked. The resident list is built from the
                ' EntityIDs of these same entries, so the filter for a listed resident is expected
                ' to hold at least one entry.
                _PerDiemEnumerator.MoveNext()
                _PerDiemEntry = _PerDiemEnumerator.Current

            Else
                ' EOF ends the detail rows. Clearing both fields makes any trailing Detail_Format
                ' call write nothing.
                eArgs.EOF = True
                _Resident = Nothing
                _PerDiemEntry = Nothing
            End If
        Else
            'normal way
            eArgs.EOF = False
            ' The same resident stays current while its remaining entries are read.
            _Resident = _ResidentEnumerator.Current
            _PerDiemEntry = _PerDiemEnumerator.Current
        End If
    End Sub

    ''' <summary>
    ''' Formats after the last detail row, so the totals include every charged entry.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        ' Because each resident is counted once in FetchData, this equals the number of residents
        ' loaded in ReportStart once all rows are fetched.
        lblNumResidents.Text = _NumResidents & " Residents"
        lblTotalDays.Text = _TotalDays
    End Sub

#Region " ActiveReports Designer generated code "
    ''' <summary>
    ''' InitializeComponent must run before any property is set, because the Title setter uses
    ''' Document and the handlers use the section fields.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '
        'This call is required by the ActiveReports Designer.
        '
        InitializeComponent()
    End Sub

    '
    'NOTE: The following code is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    '
    'Do not modify it using the code editor.
    '
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' WithEvents is required on the section fields so that the Handles clauses on the format
    ''' handlers can bind to them.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblAmountHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblStartHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDaysHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSSNHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBirthdateHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStart As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEnd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDays As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBirthdate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSSN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary fills in the total pages, completing the "Page n of " text set in
    ''' PageFooter_Format.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalDays As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPerDiemResidents))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblAmountHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblStartHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDaysHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSNHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirthdateHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStart = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirthdate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDaysHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSNHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirthdateHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirthdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblStart, Me.lblEnd, Me.lblAmount, Me.lblDays, Me.lblBirthdate, Me.lblSSN})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13})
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
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblAmountHeader, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblStartHeader, Me.lblEndHeader, Me.lblDaysHeader, Me.lblSSNHeader, Me.lblBirthdateHeader})
        Me.PageHeader.Height = 0.5625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.8125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.75!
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
        Me.lblTitle.Left = 0.75!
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
        Me.Shape8.Left = 6.75!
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
        Me.Shape11.Left = 6.75!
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
        Me.Shape12.Left = 6.625!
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
        Me.Shape13.Left = 6.75!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.8125!
        '
        'lblAmountHeader
        '
        Me.lblAmountHeader.Height = 0.2!
        Me.lblAmountHeader.HyperLink = Nothing
        Me.lblAmountHeader.Left = 5.9375!
        Me.lblAmountHeader.Name = "lblAmountHeader"
        Me.lblAmountHeader.Style = "text-align: right"
        Me.lblAmountHeader.Text = "Amount"
        Me.lblAmountHeader.Top = 0.375!
        Me.lblAmountHeader.Width = 0.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.75!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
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
        Me.Label6.Width = 0.6875!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.75!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 1.9375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.8125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.875!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.8125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.875!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblStartHeader
        '
        Me.lblStartHeader.Height = 0.2!
        Me.lblStartHeader.HyperLink = Nothing
        Me.lblStartHeader.Left = 4.125!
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
        Me.lblEndHeader.Left = 4.875!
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
        Me.lblDaysHeader.Left = 5.5!
        Me.lblDaysHeader.Name = "lblDaysHeader"
        Me.lblDaysHeader.Style = "text-align: right"
        Me.lblDaysHeader.Text = "Days"
        Me.lblDaysHeader.Top = 0.375!
        Me.lblDaysHeader.Width = 0.4375!
        '
        'lblSSNHeader
        '
        Me.lblSSNHeader.Height = 0.2!
        Me.lblSSNHeader.HyperLink = Nothing
        Me.lblSSNHeader.Left = 2.5!
        Me.lblSSNHeader.Name = "lblSSNHeader"
        Me.lblSSNHeader.Style = "text-align: center"
        Me.lblSSNHeader.Text = "SSN#"
        Me.lblSSNHeader.Top = 0.375!
        Me.lblSSNHeader.Width = 0.8125!
        '
        'lblBirthdateHeader
        '
        Me.lblBirthdateHeader.Height = 0.2!
        Me.lblBirthdateHeader.HyperLink = Nothing
        Me.lblBirthdateHeader.Left = 3.3125!
        Me.lblBirthdateHeader.Name = "lblBirthdateHeader"
        Me.lblBirthdateHeader.Style = "text-align: center"
        Me.lblBirthdateHeader.Text = "Birthdate"
        Me.lblBirthdateHeader.Top = 0.375!
        Me.lblBirthdateHeader.Width = 0.75!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.75!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: top; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 1.75!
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
        Me.lblID.Width = 0.6875!
        '
        'lblStart
        '
        Me.lblStart.Height = 0.2!
        Me.lblStart.HyperLink = Nothing
        Me.lblStart.Left = 4.0625!
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblStart.Text = "12/31/2005"
        Me.lblStart.Top = 0.0!
        Me.lblStart.Width = 0.75!
        '
        'lblEnd
        '
        Me.lblEnd.Height = 0.2!
        Me.lblEnd.HyperLink = Nothing
        Me.lblEnd.Left = 4.8125!
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblEnd.Text = "12/31/2005"
        Me.lblEnd.Top = 0.0!
        Me.lblEnd.Width = 0.75!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.9375!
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
        Me.lblDays.Left = 5.5625!
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblDays.Text = "123"
        Me.lblDays.Top = 0.0!
        Me.lblDays.Width = 0.375!
        '
        'lblBirthdate
        '
        Me.lblBirthdate.Height = 0.2!
        Me.lblBirthdate.HyperLink = Nothing
        Me.lblBirthdate.Left = 3.3125!
        Me.lblBirthdate.Name = "lblBirthdate"
        Me.lblBirthdate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblBirthdate.Text = "12/31/2005"
        Me.lblBirthdate.Top = 0.0!
        Me.lblBirthdate.Width = 0.75!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 2.5!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblSSN.Text = "123-45-6789"
        Me.lblSSN.Top = 0.0!
        Me.lblSSN.Width = 0.8125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.5!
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
        Me.Line1.Width = 6.8125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.875!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.875!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.5625!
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
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.9375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.9375!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.0625!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: left"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 5.25!
        '
        'lblTotalDays
        '
        Me.lblTotalDays.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalDays.Height = 0.2!
        Me.lblTotalDays.HyperLink = Nothing
        Me.lblTotalDays.Left = 5.0625!
        Me.lblTotalDays.Name = "lblTotalDays"
        Me.lblTotalDays.Style = "text-align: right"
        Me.lblTotalDays.Text = "Total"
        Me.lblTotalDays.Top = 0.0625!
        Me.lblTotalDays.Width = 0.875!
        '
        'rptPerDiemResidents
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.7!
        Me.PageSettings.Margins.Right = 0.7!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.895833!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
                    " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
                    "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
                    " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDaysHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSNHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirthdateHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirthdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region
End Class
