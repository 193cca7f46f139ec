' Lists commission rows from transactions held in memory, one row per transaction, with a running
' total. ReportStart resets the counters, sorts the transactions by invoice and takes an
' enumerator. FetchData then advances that enumerator and looks up each transaction's invoice, and
' Detail_Format fills the row and adds the amount to the total or subtracts it.
' ReportFooter_Format prints the total once the rows run out. The page footer counts pages and the
' page header reads that count, so the header sees 0 on the first page. Credit rows also query the
' database for the original sale and its sums.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

''' <summary>
''' Unbound section report that lists one row per transaction with its invoice. Set Transactions and
''' Invoices before running, because ReportStart and FetchData read both without checks.
''' </summary>
Public Class rptCommissionTotals
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _CurrentDate As Date
    ''' <summary>
    ''' Running sum of ClrAmount. ReportStart resets it, sales add to it, credits subtract from it,
    ''' and the report footer prints it.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Filled once per run in ReportStart from the loaded invoices.
    ''' </summary>
    Private _InvoiceIDs As String
    Private _Transactions As libLockdown.TransactionList
    ''' <summary>
    ''' This field and _Invoice hold the current row's pair. FetchData sets both before
    ''' Detail_Format reads them for the same row.
    ''' </summary>
    Private _Transaction As libLockdown.Transaction
    Private _Invoices As libLockdown.InvoiceList
    Private _Invoice As libLockdown.Invoice
    Private _InvoiceDetails As libLockdown.InvoiceDetailList
    ''' <summary>
    ''' Created in ReportStart only after the list is sorted, so the order it walks matches the
    ''' sort.
    ''' </summary>
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator


    ''' <summary>
    ''' Number of page footers formatted so far in this run.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' ReportStart calls ActivateFilter and GetEnumerator on this list, so it must be set before
    ''' the report runs.
    ''' </summary>
    Public Property Transactions As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As libLockdown.TransactionList)
            _Transactions = value
        End Set
    End Property

    ''' <summary>
    ''' Read in three places: to build the invoice ID list at start, to find each row's invoice, and
    ''' to find a credit's original invoice before falling back to the database.
    ''' </summary>
    Public Property Invoices As libLockdown.InvoiceList
        Get
            Return _Invoices
        End Get
        Set(value As libLockdown.InvoiceList)
            _Invoices = value
        End Set
    End Property

    Public Property InvoiceDetails As libLockdown.InvoiceDetailList
        Get
            Return _InvoiceDetails
        End Get
        Set(value As libLockdown.InvoiceDetailList)
            _InvoiceDetails = value
        End Set
    End Property

    ''' <summary>
    ''' Both headers copy this value when they format, so set it before running.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' This also names the generated document, so the title appears wherever the document
            ' name is shown.
            Document.Name = value
        End Set
    End Property


    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Every control field starts as Nothing, and InitializeComponent then creates, sizes and
    ''' places each one.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing

        lblTitle = Nothing
        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        lblSubTitle = Nothing
        Shape14 = Nothing
        lblTitlePerPage = Nothing
        Label9 = Nothing
        Line2 = Nothing
        Line3 = Nothing
        Label13 = Nothing
        Label14 = Nothing
        Label17 = Nothing
        lblCommissionAmount = Nothing
        lblDate = Nothing
        lblExempt = Nothing
        lblCreditInvoice = Nothing
        lblInvoice = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblTotalAmount = Nothing

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to these sections once InitializeComponent
    ''' assigns them.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCommissionTotals))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditInvoice = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCommissionAmount, Me.lblDate, Me.lblExempt, Me.lblCreditInvoice, Me.lblInvoice})
        Me.Detail.Height = 0.2388889!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.7916667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Height = 0.28125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label9, Me.Line2, Me.Line3, Me.Label13, Me.Label14, Me.Label17})
        Me.PageHeader.Height = 0.7916667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
        'Label9
        '
        Me.Label9.Height = 0.375!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.25!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 10pt; text-align: right"
        Me.Label9.Text = "Commission"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.8125!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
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
        'Label13
        '
        Me.Label13.Height = 0.375!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.09375!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.75!
        '
        'Label14
        '
        Me.Label14.Height = 0.375!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.844!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: left"
        Me.Label14.Text = "Invoice"
        Me.Label14.Top = 0.375!
        Me.Label14.Width = 3.3435!
        '
        'Label17
        '
        Me.Label17.Height = 0.375!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.1875!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 10pt; text-align: right"
        Me.Label17.Text = "Commissionable Sales"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 1.0625!
        '
        'lblCommissionAmount
        '
        Me.lblCommissionAmount.Height = 0.2!
        Me.lblCommissionAmount.HyperLink = Nothing
        Me.lblCommissionAmount.Left = 5.25!
        Me.lblCommissionAmount.Name = "lblCommissionAmount"
        Me.lblCommissionAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblCommissionAmount.Text = "$999.99"
        Me.lblCommissionAmount.Top = 0.0!
        Me.lblCommissionAmount.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.09375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblExempt
        '
        Me.lblExempt.Height = 0.2!
        Me.lblExempt.HyperLink = Nothing
        Me.lblExempt.Left = 4.1875!
        Me.lblExempt.Name = "lblExempt"
        Me.lblExempt.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblExempt.Text = "$99999.99"
        Me.lblExempt.Top = 0.0!
        Me.lblExempt.Width = 1.052083!
        '
        'lblCreditInvoice
        '
        Me.lblCreditInvoice.CanShrink = True
        Me.lblCreditInvoice.Height = 0.2!
        Me.lblCreditInvoice.Left = 0.8125!
        Me.lblCreditInvoice.Name = "lblCreditInvoice"
        Me.lblCreditInvoice.Style = "font-family: Arial; font-size: 8.25pt; font-style: italic; text-align: left; vert" &
    "ical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblCreditInvoice.Text = "Subtitle"
        Me.lblCreditInvoice.Top = 0.1875!
        Me.lblCreditInvoice.Width = 3.1875!
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.2!
        Me.lblInvoice.Left = 0.8125!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Style = "text-align: left"
        Me.lblInvoice.Text = "Invoice"
        Me.lblInvoice.Top = 0.0!
        Me.lblInvoice.Width = 3.375!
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
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.8125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.1875!
        '
        'rptCommissionTotals
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' These controls are assigned in InitializeComponent; the format handlers overwrite the
    ''' designer's placeholder text, such as "$999.99", at run time.
    ''' </summary>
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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExempt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditInvoice As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblInvoice As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label


    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' This counts pages as their footers format. The text is left as "Page n of " so that
        ' txtPageCount, a PageCount summary, completes it.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)

        ' On the third footer this gives "Page 3 of ", and txtPageCount supplies the total after
        ' it.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The placeholder date is replaced with the date on which the page is formatted.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    ''' <summary>
    ''' Runs once per run, before any section formats or any row is fetched.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Page numbering restarts at zero for each run. PageHeader_Format relies on zero to mean
        ' the first page.
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        _TotalAmount = 0
        ' These three calls run before the first section formats, so anything they set is in place
        ' for page one.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' Invoices must already be set here, or this line fails before any page prints.
        _InvoiceIDs = _Invoices.BuildInvoiceIDList
        ' The list is sorted by InvoiceID ascending before the enumerator is taken, so rows come
        ' out in that order.
        _Transactions.ActivateFilter("", "InvoiceID ASC", DataViewRowState.CurrentRows)
        ' FetchData walks this enumerator; taking it after ActivateFilter means it sees the sorted
        ' rows.
        _TransactionEnumerator = _Transactions.GetEnumerator

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The page number only increases in the page footer, so it is still 0 while the first
        ' page's header formats. That page always shows the header, and later pages follow the
        ' user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The designer hides the per-page title. It appears from the second page on, since the
        ' report header already carries the title on page one.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The report header formats once, on the first page, so the title and subtitle print there
    ''' only.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the box instead of printing the designer's placeholder text.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once for each row that FetchData supplies with EOF False.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        Dim lCreditingAmount As Integer
        Dim _TransactionList As libLockdown.TransactionList
        Dim rInvoice As libLockdown.Invoice
        Dim lCommissionableAmount As Integer

        Dim lInvoiceDetails As New InvoiceDetailList


        ' _Transaction is Nothing until FetchData supplies a row; in that case nothing is written
        ' and the controls keep their current text.
        If _Transaction IsNot Nothing Then

            ' The date shown is the invoice's finalized date, not a date taken from the
            ' transaction.
            lblDate.Text = _Invoice.DateFinalized.ToShortDateString

            ' A credit reduces the running total and shows its commission as negative. The
            ' original sale is found through the transaction the credit points back to.
            If _Invoice.IsCredit Then
                _TotalAmount -= _Transaction.ClrAmount

                _TransactionList = New TransactionList
                ' Item(0) is read below without a count check, so this lookup is expected to
                ' return the original transaction.
                _TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Transaction.CreditOrigTransID)

                'We need to know the total sales amount of the crediting invoice
                lCreditingAmount = InvoiceDetailList.DBSum(InvoiceDetailList.DBSumEnum.SubTotalByCreditInvoiceIDAndInvoiceID, _TransactionList.Item(0).InvoiceID, _Invoice.InvoiceID)

                ' The original invoice is taken from the loaded Invoices when present. Otherwise
                ' it is read from the database.
                rInvoice = _Invoices.Find(_TransactionList.Item(0).InvoiceID)

                ' This fallback covers an original sale whose invoice is outside the loaded
                ' Invoices, for example one from an earlier period.
                If rInvoice Is Nothing Then
                    Dim rInvoiceList As New InvoiceList
                    rInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _TransactionList.Item(0).InvoiceID)
                    rInvoice = rInvoiceList(0)
                End If

                ' Like lCreditingAmount, this sum is keyed by both the original invoice ID and the
                ' credit invoice ID, so it covers only what this credit reversed.
                lCommissionableAmount = InvoiceDetailList.DBSum(InvoiceDetailList.DBSumEnum.CommissionExemptAmountByCreditInvoiceIDAndInvoiceID, _TransactionList.Item(0).InvoiceID, _Invoice.InvoiceID)

                ' A ClrAmount of 25 is shown as -25, which matches the 25 taken off the running
                ' total above.
                lblCommissionAmount.Text = MoneyFormat(0 - _Transaction.ClrAmount)
                lblInvoice.Text = _Invoice.Comment
                ' The second line names the original sale by its reference, so a reader can pair
                ' the credit with that sale.
                lblCreditInvoice.Text = "Credit for Sales REF: " & rInvoice.Reference
                ' The exempt column is the crediting sales less the commissionable part. For
                ' example, 100 - 60 shows 40.
                lblExempt.Text = MoneyFormat(lCreditingAmount - lCommissionableAmount)

            Else
                ' _TotalAmount builds up across all Detail rows and is printed once in the report
                ' footer.
                _TotalAmount += _Transaction.ClrAmount

                ' For a sale, the sum is keyed by this invoice alone, with no credit link.
                lCommissionableAmount = InvoiceDetailList.DBSum(InvoiceDetailList.DBSumEnum.CommissionExemptAmount, _Invoice.InvoiceID)

                lblCommissionAmount.Text = MoneyFormat(_Transaction.ClrAmount)
                lblInvoice.Text = _Invoice.Comment
                ' The detail controls carry over from row to row, so this line is cleared here.
                ' With CanShrink set, an empty line can collapse.
                lblCreditInvoice.Text = ""
                ' For example, a subtotal of 250 less 200 commissionable shows 50 exempt.
                lblExempt.Text = MoneyFormat(_Invoice.SubTotalAmount - lCommissionableAmount)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rows come from the transaction enumerator rather than a data source. Setting EOF to True
    ''' ends the Detail rows and lets the report footer print.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Each call moves one transaction forward. When the list is exhausted, or was empty, EOF
        ' becomes True and the report footer follows.
        If _TransactionEnumerator.MoveNext = True Then
            _Transaction = _TransactionEnumerator.Current
            ' Detail_Format reads _Invoice for every row, so Invoices must hold the invoice of
            ' each transaction being listed.
            _Invoice = _Invoices.Find(_Transaction.InvoiceID)
            ' EOF False asks the engine for one more Detail section, built from the pair just set.
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' For example, sales of 100 and 50 followed by a credit of 30 leave 120 here.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
