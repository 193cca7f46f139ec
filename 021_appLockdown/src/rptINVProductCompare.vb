' Prints a landscape table with one row per finalize day, comparing the sales amounts of up to
' three chosen products, and adds per-product and combined grand totals. Before the report runs,
' the caller sets Invoices (which captures the enumerator), the required Product1, the optional
' Product2 and Product3, and Title and SubTitle. FetchData walks the invoices in list order and
' loads the details of each run of same-day invoices into the shared _InvoiceDetails list.
' Detail_Format then sums those details into the product columns and adds them to the running
' grand totals that ReportFooter_Format prints. The header and footer events set the titles, the
' page numbering and the hiding of columns for absent products.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports System.Collections.Generic
Imports System.Drawing.Printing

''' <summary>
''' FetchData supplies each row and Detail.Format renders it, so the two communicate only through
''' the private fields below.
''' </summary>
Public Class rptINVProductCompare
    Inherits GrapeCity.ActiveReports.SectionReport

    ' specific to this class
    Dim _Transactions As New TransactionList
    Dim _Journal As New JournalList
    Dim _Transaction As Transaction
    Dim _TransactionEnumerator As TransactionList.TransactionsEnumerator

    Dim _Product As libLockdown.Product
    Dim _tempTransactions As New TransactionList
    Dim _CustomersVendors As New FinancialEntityList

    Dim _Users As New UserList
    ''' <summary>
    ''' Combined grand total across all three columns; it always equals the sum of the three
    ''' per-product grand totals.
    ''' </summary>
    Dim _TotalAmount As Long
    ''' <summary>
    ''' Per-column grand totals, grown by each Detail_Format call and printed once by
    ''' ReportFooter_Format.
    ''' </summary>
    Dim _P1GrandTotal As Integer

    Dim _P2GrandTotal As Integer
    Dim _P3GrandTotal As Integer
    ''' <summary>
    ''' Shared buffer: FetchData clears it and fills it with one day's invoice details, and the
    ''' following Detail_Format filters and sums it.
    ''' </summary>
    Dim _InvoiceDetails As New InvoiceDetailList
    ''' <summary>
    ''' Product1 must be set or Detail_Format throws; Product2 and Product3 may be Nothing, which
    ''' hides their columns at ReportStart.
    ''' </summary>
    Public Product1 As libLockdown.Product
    Public Product2 As libLockdown.Product
    Public Product3 As libLockdown.Product

    ' the following variables are used to handle invoice details
    Dim _Invoices As InvoiceList
    ''' <summary>
    ''' The next invoice not yet loaded, carried between FetchData calls; Nothing tells the next
    ''' fetch to advance the enumerator first.
    ''' </summary>
    Dim _Invoice As Invoice
    ''' <summary>
    ''' An invoice from the day being gathered into the current row; its date is the one the loop
    ''' compares against, and Detail_Format falls back to it for the row date.
    ''' </summary>
    Dim _LastInvoice As Invoice
    Dim _InvoiceEnumerator As InvoiceList.InvoicesEnumerator
    ''' <summary>
    ''' Set once the enumerator runs out; the fetch after that reports EOF.
    ''' </summary>
    Dim _Finished As Boolean

    ''' <summary>
    ''' Incremented only in PageFooter_Format, so while a page header formats it still counts the
    ''' earlier pages: 0 on page one, 1 on page two.
    ''' </summary>
    Dim _iPageNumber As Long = 0

    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    Public Property Invoices() As InvoiceList
        Get
            Return _Invoices
        End Get

        Set(ByVal value As InvoiceList)
            _Invoices = value
            ' The enumerator is taken when the list is assigned, so Invoices must be set before
            ' the report runs.
            _InvoiceEnumerator = _Invoices.GetEnumerator()
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
        End Set
    End Property

    ''' <summary>
    ''' The title is shown by the report header on page one and by the page header label on later
    ''' pages.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The document name follows the title too.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

#Region " ActiveReports Designer generated code "
    Public Sub New()
        MyBase.New()

        '
        'Required by the ActiveReports Designer
        '
        InitializeComponent()
        '
        'Add any initialization after the InitializeComponent() call
        '
    End Sub

    'Required by the ActiveReports Designer
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing

    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblProduct1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblProduct2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblProduct3 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private LblTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblP1Total As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblP2Total As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblP3Total As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblLineTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblP3GrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblP2GrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblP1GrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
#End Region

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVProductCompare))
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
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblProduct1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.LblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblP1Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblP2Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblP3Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLineTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblP3GrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblP2GrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblP1GrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblP1Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblP2Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblP3Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLineTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblP3GrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblP2GrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblP1GrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblP1Total, Me.lblP2Total, Me.lblP3Total, Me.lblLineTotal})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.302083!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrandTotal, Me.lblP3GrandTotal, Me.lblP2GrandTotal, Me.lblP1GrandTotal, Me.Label14})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label13, Me.Line3, Me.Line2, Me.lblProduct1, Me.lblProduct2, Me.lblProduct3, Me.LblTotal})
        Me.PageHeader.Height = 0.78125!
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
        Me.lblSubTitle.Left = 1.692708!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5625!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958!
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
        Me.Shape2.Left = 1.348958!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.348958!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.473958!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.348958!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.473958!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.473958!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.348958!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.473958!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.286458!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.8125!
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
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
        '
        'lblProduct1
        '
        Me.lblProduct1.Height = 0.375!
        Me.lblProduct1.HyperLink = Nothing
        Me.lblProduct1.Left = 1.3125!
        Me.lblProduct1.Name = "lblProduct1"
        Me.lblProduct1.Style = "text-align: center"
        Me.lblProduct1.Text = "Product1"
        Me.lblProduct1.Top = 0.375!
        Me.lblProduct1.Width = 1.5!
        '
        'lblProduct2
        '
        Me.lblProduct2.Height = 0.375!
        Me.lblProduct2.HyperLink = Nothing
        Me.lblProduct2.Left = 3.125!
        Me.lblProduct2.Name = "lblProduct2"
        Me.lblProduct2.Style = "text-align: center"
        Me.lblProduct2.Text = "Product2"
        Me.lblProduct2.Top = 0.375!
        Me.lblProduct2.Width = 1.5!
        '
        'lblProduct3
        '
        Me.lblProduct3.Height = 0.375!
        Me.lblProduct3.HyperLink = Nothing
        Me.lblProduct3.Left = 4.9375!
        Me.lblProduct3.Name = "lblProduct3"
        Me.lblProduct3.Style = "text-align: center"
        Me.lblProduct3.Text = "Product3"
        Me.lblProduct3.Top = 0.375!
        Me.lblProduct3.Width = 1.5!
        '
        'LblTotal
        '
        Me.LblTotal.Height = 0.2!
        Me.LblTotal.HyperLink = Nothing
        Me.LblTotal.Left = 6.75!
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Style = "text-align: right"
        Me.LblTotal.Text = "Total"
        Me.LblTotal.Top = 0.375!
        Me.LblTotal.Width = 0.9375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.8125!
        '
        'lblP1Total
        '
        Me.lblP1Total.Height = 0.2!
        Me.lblP1Total.HyperLink = Nothing
        Me.lblP1Total.Left = 1.5!
        Me.lblP1Total.Name = "lblP1Total"
        Me.lblP1Total.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblP1Total.Text = "P1 Total"
        Me.lblP1Total.Top = 0.0!
        Me.lblP1Total.Width = 0.9375!
        '
        'lblP2Total
        '
        Me.lblP2Total.Height = 0.2!
        Me.lblP2Total.HyperLink = Nothing
        Me.lblP2Total.Left = 3.3125!
        Me.lblP2Total.Name = "lblP2Total"
        Me.lblP2Total.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblP2Total.Text = "P2 Total"
        Me.lblP2Total.Top = 0.0!
        Me.lblP2Total.Width = 0.9375!
        '
        'lblP3Total
        '
        Me.lblP3Total.Height = 0.2!
        Me.lblP3Total.HyperLink = Nothing
        Me.lblP3Total.Left = 5.125!
        Me.lblP3Total.Name = "lblP3Total"
        Me.lblP3Total.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblP3Total.Text = "P3 Total"
        Me.lblP3Total.Top = 0.0!
        Me.lblP3Total.Width = 0.9375!
        '
        'lblLineTotal
        '
        Me.lblLineTotal.Height = 0.2!
        Me.lblLineTotal.HyperLink = Nothing
        Me.lblLineTotal.Left = 6.760417!
        Me.lblLineTotal.Name = "lblLineTotal"
        Me.lblLineTotal.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblLineTotal.Text = "Total"
        Me.lblLineTotal.Top = 0.0!
        Me.lblLineTotal.Width = 0.9375!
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
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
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
        'lblGrandTotal
        '
        Me.lblGrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 6.8125!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblGrandTotal.Text = "Total"
        Me.lblGrandTotal.Top = 0.0625!
        Me.lblGrandTotal.Width = 0.875!
        '
        'lblP3GrandTotal
        '
        Me.lblP3GrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblP3GrandTotal.Height = 0.2!
        Me.lblP3GrandTotal.HyperLink = Nothing
        Me.lblP3GrandTotal.Left = 5.1875!
        Me.lblP3GrandTotal.Name = "lblP3GrandTotal"
        Me.lblP3GrandTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblP3GrandTotal.Text = "Total"
        Me.lblP3GrandTotal.Top = 0.0625!
        Me.lblP3GrandTotal.Width = 0.875!
        '
        'lblP2GrandTotal
        '
        Me.lblP2GrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblP2GrandTotal.Height = 0.2!
        Me.lblP2GrandTotal.HyperLink = Nothing
        Me.lblP2GrandTotal.Left = 3.375!
        Me.lblP2GrandTotal.Name = "lblP2GrandTotal"
        Me.lblP2GrandTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblP2GrandTotal.Text = "Total"
        Me.lblP2GrandTotal.Top = 0.0625!
        Me.lblP2GrandTotal.Width = 0.875!
        '
        'lblP1GrandTotal
        '
        Me.lblP1GrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblP1GrandTotal.Height = 0.2!
        Me.lblP1GrandTotal.HyperLink = Nothing
        Me.lblP1GrandTotal.Left = 1.5625!
        Me.lblP1GrandTotal.Name = "lblP1GrandTotal"
        Me.lblP1GrandTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblP1GrandTotal.Text = "Total"
        Me.lblP1GrandTotal.Top = 0.0625!
        Me.lblP1GrandTotal.Width = 0.875!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.0625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.Label14.Text = "Totals"
        Me.Label14.Top = 0.0625!
        Me.Label14.Width = 0.8125!
        '
        'rptINVProductCompare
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" &
            ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Hea" &
            "ding2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblP1Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblP2Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblP3Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLineTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblP3GrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblP2GrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblP1GrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Boilerplate Code"
    ''' <summary>
    ''' Runs once per page after that page's header, so on the third page the counter becomes 3 and
    ''' the label reads "Page 3 of " followed by the PageCount total.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' print a standard four lines for page footer
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        ' The text ends in "of " because txtPageCount, a PageCount summary, supplies the total
        ' beside it.
        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once before any data is fetched, so column visibility is fixed for the whole run.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' This resets the counter so a rerun of the report starts again at page 1.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Products 2 and 3 are optional. Their columns are hidden, but their zero amounts still
        ' enter the totals.
        If Product2 Is Nothing Then
            Me.lblProduct2.Visible = False
            Me.lblP2Total.Visible = False
            Me.lblP2GrandTotal.Visible = False
        End If

        If Product3 Is Nothing Then
            Me.lblProduct3.Visible = False
            Me.lblP3Total.Visible = False
            Me.lblP3GrandTotal.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Product labels are refreshed on every page, and an absent product keeps its designer text in
    ''' a label that ReportStart already hid.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        If Not Product1 Is Nothing Then
            lblProduct1.Text = Product1.ShortDescription
        End If

        If Not Product2 Is Nothing Then
            lblProduct2.Text = Product2.ShortDescription
        End If

        If Not Product3 Is Nothing Then
            lblProduct3.Text = Product3.ShortDescription
        End If

        ' The title label is filled on every page but only made visible from page two on, below.
        lblTitlePerPage.Text = _sTitle


        ' The header always shows on the first page. Later pages follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' On later pages the whole header, including the column captions, depends on this user
            ' option.
            PageHeader.Visible = CBool(Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter(""))
        End If

        ' From the second page on, the title repeats in the page header, since the report header
        ' carries it only on page one.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' set the title
        lblTitle.Text = _sTitle

        ' and set the subtitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Product1 is required. For example, with product IDs 5 and 9 in slots 1 and 2, the filter
    ''' becomes "ProductID = 5 OR ProductID = 9".
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' sFilter starts as Nothing, and & treats Nothing as empty, so the first term has no
        ' leading OR.
        Dim sFilter As String
        Dim dP1Amount, dP2Amount, dP3Amount As Integer
        If Not Product1 Is Nothing Then
            sFilter = sFilter & "ProductID = " & Product1.ProductID
            If Not Product2 Is Nothing Then
                sFilter = sFilter & " OR ProductID = " & Product2.ProductID
            End If
            If Not Product3 Is Nothing Then
                sFilter = sFilter & " OR ProductID = " & Product3.ProductID
            End If
        Else
            Throw New Exception("Product 1 not specified")
        End If
        ' The loop below still matches each detail to a slot, so a detail whose ProductID is none
        ' of the three chosen adds nothing to any column.
        _InvoiceDetails.ActivateFilter(sFilter, "", System.Data.DataViewRowState.CurrentRows)
        ' With no invoices in the period the detail formats once with no invoice read yet.
        If _LastInvoice IsNot Nothing Then lblDate.Text = _LastInvoice.DateFinalized.ToShortDateString
        For Each oinvoicedetail As InvoiceDetail In _InvoiceDetails
            ' ElseIf means a detail lands in one column only. If two slots hold the same product,
            ' its amount goes to the earlier slot.
            If Not Product1 Is Nothing AndAlso (oinvoicedetail.ProductID = Product1.ProductID) Then
                dP1Amount += oinvoicedetail.TotalAmount
            ElseIf Not Product2 Is Nothing AndAlso (oinvoicedetail.ProductID = Product2.ProductID) Then
                dP2Amount += oinvoicedetail.TotalAmount
            ElseIf Not Product3 Is Nothing AndAlso (oinvoicedetail.ProductID = Product3.ProductID) Then
                dP3Amount += oinvoicedetail.TotalAmount
            End If
            ' All details in the list belong to one finalize day, so any of them gives the row's
            ' date.
            lblDate.Text = oinvoicedetail.DateFinalized.ToShortDateString
        Next
        ' Hidden columns still get text; only the visibility set at ReportStart decides whether it
        ' shows.
        lblP1Total.Text = MoneyFormat(dP1Amount)
        lblP2Total.Text = MoneyFormat(dP2Amount)
        lblP3Total.Text = MoneyFormat(dP3Amount)
        ' For example, 120 in column 1, nothing in column 2 and 30 in column 3 give a line total
        ' of 150.
        lblLineTotal.Text = MoneyFormat(dP1Amount + dP2Amount + dP3Amount)
        ' Grand totals build up row by row here, and ReportFooter_Format reads them after the last
        ' row.
        _P1GrandTotal += dP1Amount
        _P2GrandTotal += dP2Amount
        _P3GrandTotal += dP3Amount
        ' After the last row this equals the sum of the three per-product grand totals above.
        _TotalAmount += dP1Amount + dP2Amount + dP3Amount
    End Sub

    ''' <summary>
    ''' Each call emits one row for one finalize day. It pulls every consecutive invoice whose
    ''' DateFinalized has the same short date, so invoices of one day that are not next to each
    ''' other in the list produce separate rows.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' this will be executed once per detail (potentially we could have more than one invoice/transaction)
        _InvoiceDetails.Clear()
        ' Advance only when no invoice was carried over. Otherwise that carried invoice would be
        ' skipped. An empty list sets _Finished at once, no detail row prints, and the grand
        ' totals show zero.
        If _Invoice Is Nothing Then
            ' The second = is a comparison, so _Finished is True exactly when MoveNext finds no
            ' further invoice.
            _Finished = _InvoiceEnumerator.MoveNext = False
        End If
        ' Trace with invoices A and B on day one and C on day two: fetch one loads A and B and
        ' stops with _Invoice = C; fetch two skips the advance, loads C and sets _Finished; fetch
        ' three advances past the end and reports EOF.
        If False = _Finished Then
            ' EOF False makes the engine format one detail row for what this fetch gathered.
            eArgs.EOF = False
            _LastInvoice = _InvoiceEnumerator.Current
            _Invoice = _InvoiceEnumerator.Current
            ' On entry _LastInvoice and _Invoice are the same invoice, so the first pass always
            ' loads it. The loop stops at the first invoice from a different day, and _Invoice
            ' keeps that invoice as the start of the next row.
            Do While Not _Invoice Is Nothing AndAlso _Invoice.DateFinalized.ToShortDateString = _LastInvoice.DateFinalized.ToShortDateString
                ' Each invoice of the day is looked up by its InvoiceID into the shared detail
                ' list that Detail_Format reads next.
                _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, _Invoice.InvoiceID)
                If _InvoiceEnumerator.MoveNext = True Then
                    ' _LastInvoice trails one step behind, so when the loop exits on a date change
                    ' it still holds an invoice of the row's day.
                    _LastInvoice = _Invoice
                    _Invoice = _InvoiceEnumerator.Current
                Else
                    _Invoice = Nothing
                    ' The last group still prints as a row. _Finished makes the next fetch report
                    ' EOF.
                    _Finished = True
                End If
            Loop
        Else
            ' EOF True ends the detail rows, and the report footer formats after this.
            eArgs.EOF = True
            _Invoice = Nothing
        End If
    End Sub


    ''' <summary>
    ''' The values are read after the last detail row; with no rows they are still zero, so each
    ''' total prints as zero.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblGrandTotal.Text = MoneyFormat(_TotalAmount)
        lblP1GrandTotal.Text = MoneyFormat(_P1GrandTotal)
        lblP2GrandTotal.Text = MoneyFormat(_P2GrandTotal)
        lblP3GrandTotal.Text = MoneyFormat(_P3GrandTotal)
    End Sub
End Class
