' Prints one row per resident with housing location, name, ID and products amount, plus a receipt
' number when an invoice is chosen, then sums the amounts and order counts at the end. Callers set
' Residents, which builds the enumerator, along with InvoiceDetails, InvoiceID, Title and SubTitle
' before the run. ReportStart then resets counters and activates a sorted view of the invoice
' details. For each resident, Detail_Format narrows InvoiceDetails to that resident, totals and
' counts the filtered rows, then lifts the filter, so every row shares and restores the list's
' filter state. Page numbering lives in _iPageNumber, which the page footer raises and the page
' header reads to treat page one differently.
Imports libLockdown

''' <summary>
''' Unbound section report. FetchData walks the Residents enumerator, and each fetched resident
''' becomes one Detail row. Totals build up in the Detail events, and the report footer prints them.
''' </summary>
Public Class rptINVResidentHousing
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Assigning this field directly does not create the enumerator. Use the Residents property, or
    ''' FetchData has nothing to walk.
    ''' </summary>
    Public _Residents As FinancialEntityList
    ''' <summary>
    ''' The resident for the row being built. FetchData sets it before each Detail_Format, and it is
    ''' Nothing once the enumerator is exhausted.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Stays Nothing until the Residents setter runs; the constructor's empty list does not create
    ''' it, so an unset Residents makes MoveNext in FetchData throw a NullReferenceException.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Shared by every row: Detail_Format swaps a per-resident filter onto this list and removes it
    ''' again, so it must not be filtered by anyone else during the run.
    ''' </summary>
    Private _InvoiceDetails As InvoiceDetailList
    ''' <summary>
    ''' Zero means no invoice was chosen: rows then shrink to one line, the receipt fields are
    ''' hidden and the transaction lookup in Detail_Format still runs with zero.
    ''' </summary>
    Public _InvoiceID As Long

    ''' <summary>
    ''' Running sum of each resident's products amount, printed through MoneyFormat by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Running sum of distinct invoice IDs per resident; ReportStart zeroes it.
    ''' </summary>
    Private _NumOrders As Long
    Private _Transactions As TransactionList
    ''' <summary>
    ''' Starts False, so the first Detail row is white and the colour flips on every row after it.
    ''' </summary>
    Private _Shade As Boolean
    ''' <summary>
    ''' Number of page footers formatted so far, so a page header reads one less than its own page
    ''' number.
    ''' </summary>
    Private _iPageNumber As Long
    Private _sTitle As String
    Private _sSubTitle As String
    ''' <summary>
    ''' ReportStart and Detail_Format filter this list in place; if it is never set, the empty list
    ''' from the constructor gives every resident zero orders and a zero amount.
    ''' </summary>
    Public Property InvoiceDetails() As InvoiceDetailList
        Get
            Return _InvoiceDetails
        End Get
        Set(ByVal Value As InvoiceDetailList)
            _InvoiceDetails = Value
        End Set
    End Property
    Public Property InvoiceID() As Long
        Get
            Return _InvoiceID
        End Get
        Set(ByVal Value As Long)
            _InvoiceID = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this again replaces the enumerator, so the walk restarts from the first resident; a
    ''' Nothing value throws on GetEnumerator.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            ' The enumerator is made only here, so Residents must be set before the report runs.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property
    ''' <summary>
    ''' Read by both the report header and the per-page header at format time, so it must be set
    ''' before the report runs.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name follows the title.
            Me.Document.Name = Value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults leave the subtitle empty, which hides lblSubTitle, and start shading at white;
    ''' InitializeComponent then creates every section and control.
    ''' </summary>
    Public Sub New()
        _Residents = New FinancialEntityList
        _InvoiceDetails = New InvoiceDetailList
        _Transactions = New TransactionList
        _Shade = False
        _iPageNumber = 0
        _sTitle = ""
        _sSubTitle = ""

        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.Detail = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
        Me.lblSubTitle = Nothing
        Me.lblTitle = Nothing
        Me.Shape2 = Nothing
        Me.Shape3 = Nothing
        Me.Shape4 = Nothing
        Me.Shape5 = Nothing
        Me.Shape8 = Nothing
        Me.Shape11 = Nothing
        Me.Shape12 = Nothing
        Me.Shape13 = Nothing
        Me.Shape1 = Nothing
        Me.Shape14 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Label6 = Nothing
        Me.Label8 = Nothing
        Me.Label9 = Nothing
        Me.Label10 = Nothing
        Me.Line3 = Nothing
        Me.Line2 = Nothing
        Me.lblName = Nothing
        Me.lblID = Nothing
        Me.lblAmount = Nothing
        Me.lblLocation = Nothing
        Me.lblInactive = Nothing
        Me.lblReceipt = Nothing
        Me.txtReceipt = Nothing
        Me.lblSiteName = Nothing
        Me.Line1 = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.lblPrintedByUser = Nothing
        Me.Label11 = Nothing
        Me.lblTotalAmount = Nothing
        Me.lblNumResidents = Nothing
        '
        ' Required by the Microsoft Windows Form Designer
        '
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach the Format handlers to these
    ''' sections.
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInactive As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVResidentHousing))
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInactive = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblLocation, Me.lblInactive, Me.lblReceipt, Me.txtReceipt})
        Me.Detail.Height = 0.4!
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Label9, Me.Label10, Me.Line3, Me.Line2})
        Me.PageHeader.Height = 0.5819445!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser, Me.Label11})
        Me.PageFooter.Height = 0.6451389!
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
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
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
        Me.Label6.Left = 5.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "ID"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.4270835!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.1875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.625!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.614583!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.125!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: left"
        Me.Label10.Text = "Housing"
        Me.Label10.Top = 0.375!
        Me.Label10.Width = 1.875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.1875!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 2.625!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 4.802083!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.614583!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.75!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.125!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Width = 2!
        '
        'lblInactive
        '
        Me.lblInactive.Height = 0.2!
        Me.lblInactive.HyperLink = Nothing
        Me.lblInactive.Left = 0!
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Style = "font-size: 14.25pt; font-weight: bold; text-align: right; vertical-align: top; wh" &
    "ite-space: nowrap"
        Me.lblInactive.Text = "*"
        Me.lblInactive.Top = 0.0!
        Me.lblInactive.Width = 0.125!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 4.5!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left"
        Me.lblReceipt.Text = "Receipt Number:"
        Me.lblReceipt.Top = 0.1875!
        Me.lblReceipt.Width = 1.125!
        '
        'txtReceipt
        '
        Me.txtReceipt.Height = 0.2!
        Me.txtReceipt.HyperLink = Nothing
        Me.txtReceipt.Left = 5.614583!
        Me.txtReceipt.Name = "txtReceipt"
        Me.txtReceipt.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.txtReceipt.Text = "0"
        Me.txtReceipt.Top = 0.1875!
        Me.txtReceipt.Width = 0.75!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.75!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.25!
        Me.lblSiteName.Width = 2.966146!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.25!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.25!
        Me.Line1.Y2 = 0.25!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.25!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.25!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018 12:01:20 PM"
        Me.lblPrintDate.Top = 0.25!
        Me.lblPrintDate.Width = 1.6875!
        '
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.063!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.4375!
        Me.lblPrintedByUser.Width = 1.687!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 8.25pt; text-align: left"
        Me.Label11.Text = "* - Inactive Resident"
        Me.Label11.Top = 0.0!
        Me.Label11.Width = 2.966146!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.8125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.0625!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.75!
        '
        'rptINVResidentHousing
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Each page's header formats before its footer increments this counter. On page one the
        ' header therefore still sees 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The trailing "of " is completed by txtPageCount, a PageCount summary placed beside it.
        ' For example, "Page 2 of " followed by 5.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Built separately on each page footer, so the time can differ from page to page in a long
        ' run.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & " " & DateTime.Now.ToLongTimeString
        ' Reads the global current user, which must already be set or this line throws.
        lblPrintedByUser.Text = "Printed By: " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    ''' <summary>
    ''' Runs once before the first FetchData, so section formatting and the sorted view are in place
    ''' before any row or page is built.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Reset the running counters at the start of each run.
        _NumOrders = 0
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
        ' An empty filter keeps every current row, sorted by the resident each detail belongs to.
        _InvoiceDetails.ActivateFilter("", "OrderEntityID ASC", DataViewRowState.CurrentRows)
    End Sub

    ''' <summary>
    ''' Runs once per page, before that page's footer raises _iPageNumber.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' Zero means the first page, whose header is always shown. Later pages follow the user's
        ' header and footer option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' When the option is off, pages two onward print without the column captions and lines
            ' in this header.
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' The per-page title appears only from page two on, because page one already carries the
        ' report header title.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The report header prints only once at the top of the first page, so title and subtitle
    ''' appear there alone.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' Subtitle must not be set to Nothing, or Length fails here.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once per fetched resident, plus once more when FetchData ends with _Resident Nothing,
    ''' which only sets height, shading and visibility.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Locals start at zero for each row; only llTotalProductsAmount is read after GetTotals.
        Dim llTotalServicesOrdered As Long = 0, llTotalServicesAmount As Long = 0, llTotalProductsOrdered As Long = 0, llTotalProductsAmount As Long = 0
        Dim slReceiptNumber As String = ""
        Dim tTransactions As TransactionList
        Dim tOrderDetail As InvoiceDetail
        Dim sLineMessage As String = ""
        Dim sTempLineMessage As String = ""
        Dim iNumOrders As Integer = 0
        Dim htOrders As Hashtable
        'tell how how tall to make the detail section
        If InvoiceID = 0 Then
            ' Single line when there is no invoice, so the receipt row is hidden.
            Detail.Height = (0.199)
            ' Hiding both receipt controls matters because they sit at Top 0.1875, below the
            ' shortened 0.199-inch section.
            txtReceipt.Visible = False
            lblReceipt.Visible = False
        Else
            ' 0.204 * 2 = 0.408 inches, enough for the receipt row at Top 0.1875 with Height 0.2,
            ' which ends at 0.3875.
            Detail.Height = (0.204) * 2
            txtReceipt.Visible = True
            lblReceipt.Visible = True
        End If
        'shade background
        If _Shade = True Then
            ' Light gray 240,240,240. The value reads the same in OLE's BGR order.
            Detail.BackColor = System.Drawing.ColorTranslator.FromOle(&HF0F0F0)
        Else
            Detail.BackColor = System.Drawing.Color.White
        End If
        ' Flip after use so rows alternate: first row white, second gray, third white.
        _Shade = Not _Shade
        ' After the last resident, FetchData sets _Resident to Nothing, and no row values are
        ' filled.
        If Not _Resident Is Nothing Then
            'Get resident identifiers
            lblID.Text = _Resident.ResidentIDString
            ' Labels keep their text between rows, so every field shown must be assigned for each
            ' resident.
            lblName.Text = _Resident.Name
            'Note the inactive status
            lblInactive.Visible = Not _Resident.IsActive
            'December 8, 2011  Get the receipt number using the payment transaction collected "to apply" to this order (by Order ID).  
            'The alternative to me, was to add a column to InvoiceDetail for this purpose and existing only for this purpose
            'Get the transaction collection
            tTransactions = New TransactionList
            ' Payment transactions applied to this invoice for this resident.
            tTransactions.DBFind(True, TransactionList.DBFindEnum.BillByInvoiceIDAndEntityID, InvoiceID, _Resident.EntityID)
            If tTransactions.Count > 0 Then
                'Get just the first transaction which should be the receipt/payment for this Invoice/Resident combo
                slReceiptNumber = tTransactions(0).TransactionID
                ' Only the first transaction returned is shown, even if several match the invoice
                ' and resident.
                txtReceipt.Text = tTransactions(0).TransactionID
            End If

            'Get totals to prepare to summary order from Invoice details
            _InvoiceDetails.GetTotals("OrderEntityID = " & _Resident.EntityID, 0, llTotalServicesOrdered, llTotalServicesAmount, llTotalProductsOrdered, llTotalProductsAmount, True)

            ' Sorting by LineMessage puts identical messages next to each other.
            _InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "LineMessage ASC")

            sLineMessage = ""
            sTempLineMessage = ""
            ' Reset for each resident, so counts never carry over from the previous row.
            iNumOrders = 0
            htOrders = New Hashtable
            ' Enumerates only the rows the filter above left visible, meaning this resident's
            ' detail lines.
            For Each tOrderDetail In _InvoiceDetails
                ' Counts distinct invoice IDs for the resident. Detail lines with InvoiceIDs 5, 5,
                ' 7 count as 2 orders.
                If Not htOrders.ContainsKey(tOrderDetail.InvoiceID) Then
                    'increment order count for the resident
                    htOrders.Add(tOrderDetail.InvoiceID, tOrderDetail)
                    ' iNumOrders always equals htOrders.Count; the stored detail object is never
                    ' read back.
                    iNumOrders += 1
                End If
                If tOrderDetail.LineMessage.Trim.Length > 0 Then
                    'Make sure we only put in the line message once, as it is possibly that it was saved with every detail line
                    If Not tOrderDetail.LineMessage.Trim = sTempLineMessage Then
                        If sLineMessage.Length > 0 Then
                            sLineMessage &= vbNewLine
                        End If
                        sLineMessage &= tOrderDetail.LineMessage.Trim
                    End If
                    sTempLineMessage = tOrderDetail.LineMessage.Trim
                End If

            Next


            ' Set after the loop, but it depends only on the resident, so the order makes no
            ' difference.
            lblLocation.Text = _Resident.DisplayLocation

            ' Clear the resident filter so the list is whole again before the next row.
            _InvoiceDetails.DeactivateFilter()

            ' Only the products amount is shown and added to the report total.
            lblAmount.Text = MoneyFormat(llTotalProductsAmount)

            ' These two sums feed ReportFooter_Format, which prints after the last row.
            _TotalAmount += llTotalProductsAmount
            _NumOrders += iNumOrders
        End If

    End Sub
    ''' <summary>
    ''' ActiveReports raises this before each Detail row; setting EOF True ends the detail band and
    ''' lets the report footer print.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' An empty resident list sets EOF on the first fetch, so no Detail rows print.
        If _ResidentEnumerator.MoveNext() Then
            eArgs.EOF = False
            ' Current is read only after MoveNext has returned True, so it always points at a real
            ' resident.
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing _Resident stops Detail_Format from refilling values from the last resident.
            _Resident = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Prints once after the last Detail row, so both totals are complete by then.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format

        ' MoneyFormat formats the Long total; the same helper formats each row's amount, so the
        ' rows and the total look alike.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        ' This is the sum of distinct invoices per resident, not a count of residents. Residents
        ' with 2 and 1 orders print "3 Resident Order(s)".
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"

    End Sub

End Class
