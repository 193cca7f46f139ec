' Builds a printable invoice report with one detail row per transaction, using a section report
' from the ActiveReports library. FetchData advances the enumerator that the Transactions setter
' creates and leaves the current item in _Transaction. Detail_Format then looks up that
' transaction's invoice and its detail lines, prints the row's amounts and adds them to the four
' running totals. ReportFooter_Format prints those totals with the overall profit and percentage.
' ReportStart zeroes the page counter and the totals before anything is formatted, and
' PageFooter_Format raises the page counter that PageHeader_Format uses to treat the first page
' differently.
Imports libLockdown

Public Class rptInvoices
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Setting this field directly does not replace the enumerator that FetchData uses.
    ''' </summary>
    Public _Transactions As TransactionList
    ''' <summary>
    ''' Holds the transaction for the row being built; FetchData sets it and Detail_Format reads it,
    ''' and it is Nothing once the list is exhausted.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' ReportStart does not reset this enumerator, so a run continues from its current position;
    ''' assign Transactions again before each run to start from the first transaction.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' The four running totals are zeroed in ReportStart, added to in Detail_Format only for rows
    ''' that are shown with profit visible, and read in ReportFooter_Format; their units are
    ''' whatever MoneyFormat expects.
    ''' </summary>
    Private _TotalResidentSales As Long
    Private _TotalResidentCredits As Long
    Private _TotalWholesaleCost As Long
    Private _TotalWholesaleCredits As Long
    ''' <summary>
    ''' The constructor writes this field directly rather than through the property, so control
    ''' visibility keeps the designer's settings until HideProfit is assigned.
    ''' </summary>
    Private _HideProfit As Boolean
    ''' <summary>
    ''' When False, Detail_Format hides rows whose invoice is a credit and keeps them out of every
    ''' total.
    ''' </summary>
    Private _ShowCredits As Boolean

    ''' <summary>
    ''' Takes effect on rows formatted after it is set, so set it before the report runs.
    ''' </summary>
    Public Property ShowCredits As Boolean
        Get
            ShowCredits = _ShowCredits
        End Get
        Set(value As Boolean)
            _ShowCredits = value
        End Set
    End Property

    ''' <summary>
    ''' Hides every money column header, the money detail fields and the whole report footer;
    ''' Invoice and Date stay visible.
    ''' </summary>
    Public Property HideProfit As Boolean
        Get
            HideProfit = _HideProfit
        End Get
        Set(value As Boolean)
            _HideProfit = value

            ' Both branches must name the same controls; a control listed in only one branch would
            ' keep its old visibility when the flag is switched back.
            If _HideProfit Then
                Me.ReportFooter.Visible = False
                Me.lblResidentSalesHdr.Visible = False
                Me.lblSubtractHdr.Visible = False
                Me.lblResidentCreditHdr.Visible = False
                Me.lblSubtractHdr.Visible = False
                Me.lblSubtract2Hdr.Visible = False
                Me.lblResidentSales.Visible = False
                Me.lblWholesaleHdr.Visible = False
                Me.lblPlusHdr.Visible = False
                Me.lblWholeCreditHdr.Visible = False
                Me.lblEqualHdr.Visible = False
                Me.lblGrossProfitHdr.Visible = False
                Me.lblPercentHdr.Visible = False
                Me.lblResidentCredits.Visible = False
                Me.lblWholesaleCost.Visible = False
                Me.lblWholesaleCredits.Visible = False
                Me.lblGrossProfit.Visible = False
                Me.lblGrossProfitPercent.Visible = False
            Else
                Me.ReportFooter.Visible = True
                Me.lblResidentSalesHdr.Visible = True
                Me.lblSubtractHdr.Visible = True
                Me.lblSubtractHdr.Visible = True
                Me.lblResidentCreditHdr.Visible = True
                Me.lblSubtract2Hdr.Visible = True
                Me.lblWholesaleHdr.Visible = True
                Me.lblResidentSales.Visible = True
                Me.lblPlusHdr.Visible = True
                Me.lblWholeCreditHdr.Visible = True
                Me.lblEqualHdr.Visible = True
                Me.lblGrossProfitHdr.Visible = True
                Me.lblPercentHdr.Visible = True
                Me.lblResidentCredits.Visible = True
                Me.lblWholesaleCost.Visible = True
                Me.lblWholesaleCredits.Visible = True
                Me.lblGrossProfit.Visible = True
                Me.lblGrossProfitPercent.Visible = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Assign the list through this property before the report runs: FetchData reads only the
    ''' enumerator created here, and the constructor never creates one.
    ''' </summary>
    Public Property Transactions As TransactionList
        Get
            Transactions = _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' The value must not be Nothing, since GetEnumerator is called on it at once; the
            ' enumerator is taken at assignment time, so the list should be filled before it is
            ' assigned.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Also names the report document.
    ''' </summary>
    Public Property Title As String
        Get
            Title = _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Besides the stored text, the same value is written to Document.Name, while the title
            ' labels read _sTitle only when their sections are formatted.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Counts page footers formatted so far in the current run; it is 0 while the first page header
    ''' is being formatted and 1 by the time the first footer prints.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    ' This is the constructor
    Public Sub New()
        MyBase.New()
        ' Starts as an empty list so the getter never returns Nothing, although no enumerator
        ' exists for FetchData until the setter runs.
        _Transactions = New TransactionList
        _HideProfit = False
        _ShowCredits = False

        ' This required call is below and is used by the designer
        ' to lay out the report.
        InitializeComponent()

    End Sub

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
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentSalesHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCreditHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholeCreditHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossProfitHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPercentHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEqualHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPlusHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtract2Hdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtractHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWholesaleCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossProfit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossProfitPercent As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalGrossProfit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalWholesaleCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalResidentSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalGrossProfitPercent As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalWholesaleCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalResidentCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInvoices))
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
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentSalesHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentCreditHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholeCreditHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossProfitHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPercentHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEqualHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPlusHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtract2Hdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtractHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossProfit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossProfitPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalGrossProfit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalWholesaleCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalResidentSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalGrossProfitPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalWholesaleCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalResidentCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentSalesHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCreditHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholeCreditHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossProfitHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPercentHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEqualHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPlusHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtract2Hdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtractHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossProfitPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalGrossProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalWholesaleCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalResidentSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalGrossProfitPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalWholesaleCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalResidentCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblInvoice, Me.lblDate, Me.lblResidentSales, Me.lblResidentCredits, Me.lblWholesaleCost, Me.lblWholesaleCredits, Me.lblGrossProfit, Me.lblGrossProfitPercent})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7916667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalGrossProfit, Me.lblTotalWholesaleCredits, Me.lblTotalResidentSales, Me.lblTotalGrossProfitPercent, Me.lblTotalWholesaleCost, Me.lblTotalResidentCredits})
        Me.ReportFooter.Height = 0.28125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Line2, Me.Line3, Me.Label13, Me.lblResidentSalesHdr, Me.lblResidentCreditHdr, Me.lblWholesaleHdr, Me.lblWholeCreditHdr, Me.lblGrossProfitHdr, Me.lblPercentHdr, Me.lblEqualHdr, Me.lblPlusHdr, Me.lblSubtract2Hdr, Me.lblSubtractHdr})
        Me.PageHeader.Height = 0.7604167!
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
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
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
        Me.Shape3.Left = 0.125!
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
        Me.Shape4.Left = 0.25!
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
        Me.Shape5.Left = 0.125!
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
        Me.Shape8.Left = 6.25!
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
        Me.Shape11.Left = 6.25!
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
        Me.Shape12.Left = 6.125!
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
        Me.Shape13.Left = 6.25!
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
        Me.Shape1.Left = 0.0625!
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
        Me.Shape14.Width = 6.3125!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.9375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: left"
        Me.Label11.Text = "Invoice"
        Me.Label11.Top = 0.4375!
        Me.Label11.Width = 0.6875!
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
        'Line2
        '
        Me.Line2.Height = 0!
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
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.4375!
        Me.Label13.Width = 0.75!
        '
        'lblResidentSalesHdr
        '
        Me.lblResidentSalesHdr.Height = 0.375!
        Me.lblResidentSalesHdr.HyperLink = Nothing
        Me.lblResidentSalesHdr.Left = 1.8125!
        Me.lblResidentSalesHdr.Name = "lblResidentSalesHdr"
        Me.lblResidentSalesHdr.Style = "text-align: center"
        Me.lblResidentSalesHdr.Text = "Resident Sales"
        Me.lblResidentSalesHdr.Top = 0.375!
        Me.lblResidentSalesHdr.Width = 0.6875!
        '
        'lblResidentCreditHdr
        '
        Me.lblResidentCreditHdr.Height = 0.375!
        Me.lblResidentCreditHdr.HyperLink = Nothing
        Me.lblResidentCreditHdr.Left = 2.6875!
        Me.lblResidentCreditHdr.Name = "lblResidentCreditHdr"
        Me.lblResidentCreditHdr.Style = "text-align: center"
        Me.lblResidentCreditHdr.Text = "Resident Credits"
        Me.lblResidentCreditHdr.Top = 0.375!
        Me.lblResidentCreditHdr.Width = 0.6875!
        '
        'lblWholesaleHdr
        '
        Me.lblWholesaleHdr.Height = 0.375!
        Me.lblWholesaleHdr.HyperLink = Nothing
        Me.lblWholesaleHdr.Left = 3.5625!
        Me.lblWholesaleHdr.Name = "lblWholesaleHdr"
        Me.lblWholesaleHdr.Style = "text-align: center"
        Me.lblWholesaleHdr.Text = "Wholesale Cost"
        Me.lblWholesaleHdr.Top = 0.375!
        Me.lblWholesaleHdr.Width = 0.6875!
        '
        'lblWholeCreditHdr
        '
        Me.lblWholeCreditHdr.Height = 0.375!
        Me.lblWholeCreditHdr.HyperLink = Nothing
        Me.lblWholeCreditHdr.Left = 4.4375!
        Me.lblWholeCreditHdr.Name = "lblWholeCreditHdr"
        Me.lblWholeCreditHdr.Style = "text-align: center"
        Me.lblWholeCreditHdr.Text = "Wholesale Credits"
        Me.lblWholeCreditHdr.Top = 0.375!
        Me.lblWholeCreditHdr.Width = 0.6875!
        '
        'lblGrossProfitHdr
        '
        Me.lblGrossProfitHdr.Height = 0.375!
        Me.lblGrossProfitHdr.HyperLink = Nothing
        Me.lblGrossProfitHdr.Left = 5.3125!
        Me.lblGrossProfitHdr.Name = "lblGrossProfitHdr"
        Me.lblGrossProfitHdr.Style = "text-align: center"
        Me.lblGrossProfitHdr.Text = "Gross Profit"
        Me.lblGrossProfitHdr.Top = 0.375!
        Me.lblGrossProfitHdr.Width = 0.6875!
        '
        'lblPercentHdr
        '
        Me.lblPercentHdr.Height = 0.2!
        Me.lblPercentHdr.HyperLink = Nothing
        Me.lblPercentHdr.Left = 6.1875!
        Me.lblPercentHdr.Name = "lblPercentHdr"
        Me.lblPercentHdr.Style = "text-align: left"
        Me.lblPercentHdr.Text = "%"
        Me.lblPercentHdr.Top = 0.4375001!
        Me.lblPercentHdr.Width = 0.1875!
        '
        'lblEqualHdr
        '
        Me.lblEqualHdr.Height = 0.2!
        Me.lblEqualHdr.HyperLink = Nothing
        Me.lblEqualHdr.Left = 5.125!
        Me.lblEqualHdr.Name = "lblEqualHdr"
        Me.lblEqualHdr.Style = "text-align: center"
        Me.lblEqualHdr.Text = "="
        Me.lblEqualHdr.Top = 0.4375!
        Me.lblEqualHdr.Width = 0.1875!
        '
        'lblPlusHdr
        '
        Me.lblPlusHdr.Height = 0.2!
        Me.lblPlusHdr.HyperLink = Nothing
        Me.lblPlusHdr.Left = 4.25!
        Me.lblPlusHdr.Name = "lblPlusHdr"
        Me.lblPlusHdr.Style = "text-align: center"
        Me.lblPlusHdr.Text = "+"
        Me.lblPlusHdr.Top = 0.4375!
        Me.lblPlusHdr.Width = 0.1875!
        '
        'lblSubtract2Hdr
        '
        Me.lblSubtract2Hdr.Height = 0.2!
        Me.lblSubtract2Hdr.HyperLink = Nothing
        Me.lblSubtract2Hdr.Left = 3.375!
        Me.lblSubtract2Hdr.Name = "lblSubtract2Hdr"
        Me.lblSubtract2Hdr.Style = "text-align: center"
        Me.lblSubtract2Hdr.Text = "-"
        Me.lblSubtract2Hdr.Top = 0.4375!
        Me.lblSubtract2Hdr.Width = 0.1875!
        '
        'lblSubtractHdr
        '
        Me.lblSubtractHdr.Height = 0.2!
        Me.lblSubtractHdr.HyperLink = Nothing
        Me.lblSubtractHdr.Left = 2.5!
        Me.lblSubtractHdr.Name = "lblSubtractHdr"
        Me.lblSubtractHdr.Style = "text-align: center"
        Me.lblSubtractHdr.Text = "-"
        Me.lblSubtractHdr.Top = 0.4375!
        Me.lblSubtractHdr.Width = 0.1875!
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.2!
        Me.lblInvoice.HyperLink = Nothing
        Me.lblInvoice.Left = 0.9375!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblInvoice.Text = "Invoice"
        Me.lblInvoice.Top = 0!
        Me.lblInvoice.Width = 0.625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.09375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.75!
        '
        'lblResidentSales
        '
        Me.lblResidentSales.Height = 0.2!
        Me.lblResidentSales.HyperLink = Nothing
        Me.lblResidentSales.Left = 1.552083!
        Me.lblResidentSales.Name = "lblResidentSales"
        Me.lblResidentSales.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblResidentSales.Text = "Amount"
        Me.lblResidentSales.Top = 0!
        Me.lblResidentSales.Width = 0.7604167!
        '
        'lblResidentCredits
        '
        Me.lblResidentCredits.Height = 0.2!
        Me.lblResidentCredits.HyperLink = Nothing
        Me.lblResidentCredits.Left = 2.3125!
        Me.lblResidentCredits.Name = "lblResidentCredits"
        Me.lblResidentCredits.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblResidentCredits.Text = "Amount"
        Me.lblResidentCredits.Top = 0!
        Me.lblResidentCredits.Width = 0.875!
        '
        'lblWholesaleCost
        '
        Me.lblWholesaleCost.Height = 0.2!
        Me.lblWholesaleCost.HyperLink = Nothing
        Me.lblWholesaleCost.Left = 3.1875!
        Me.lblWholesaleCost.Name = "lblWholesaleCost"
        Me.lblWholesaleCost.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblWholesaleCost.Text = "Amount"
        Me.lblWholesaleCost.Top = 0!
        Me.lblWholesaleCost.Width = 0.875!
        '
        'lblWholesaleCredits
        '
        Me.lblWholesaleCredits.Height = 0.2!
        Me.lblWholesaleCredits.HyperLink = Nothing
        Me.lblWholesaleCredits.Left = 4.0625!
        Me.lblWholesaleCredits.Name = "lblWholesaleCredits"
        Me.lblWholesaleCredits.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblWholesaleCredits.Text = "Amount"
        Me.lblWholesaleCredits.Top = 0!
        Me.lblWholesaleCredits.Width = 0.8802083!
        '
        'lblGrossProfit
        '
        Me.lblGrossProfit.Height = 0.2!
        Me.lblGrossProfit.HyperLink = Nothing
        Me.lblGrossProfit.Left = 4.9375!
        Me.lblGrossProfit.Name = "lblGrossProfit"
        Me.lblGrossProfit.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblGrossProfit.Text = "Amount"
        Me.lblGrossProfit.Top = 0!
        Me.lblGrossProfit.Width = 0.8854167!
        '
        'lblGrossProfitPercent
        '
        Me.lblGrossProfitPercent.Height = 0.2!
        Me.lblGrossProfitPercent.HyperLink = Nothing
        Me.lblGrossProfitPercent.Left = 5.8125!
        Me.lblGrossProfitPercent.Name = "lblGrossProfitPercent"
        Me.lblGrossProfitPercent.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblGrossProfitPercent.Text = "Amount"
        Me.lblGrossProfitPercent.Top = 0!
        Me.lblGrossProfitPercent.Width = 0.5729166!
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
        'lblTotalGrossProfit
        '
        Me.lblTotalGrossProfit.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalGrossProfit.Height = 0.2!
        Me.lblTotalGrossProfit.HyperLink = Nothing
        Me.lblTotalGrossProfit.Left = 4.9375!
        Me.lblTotalGrossProfit.Name = "lblTotalGrossProfit"
        Me.lblTotalGrossProfit.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTotalGrossProfit.Text = "Amount"
        Me.lblTotalGrossProfit.Top = 0.0625!
        Me.lblTotalGrossProfit.Width = 0.8854167!
        '
        'lblTotalWholesaleCredits
        '
        Me.lblTotalWholesaleCredits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalWholesaleCredits.Height = 0.2!
        Me.lblTotalWholesaleCredits.HyperLink = Nothing
        Me.lblTotalWholesaleCredits.Left = 4.0625!
        Me.lblTotalWholesaleCredits.Name = "lblTotalWholesaleCredits"
        Me.lblTotalWholesaleCredits.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTotalWholesaleCredits.Text = "Amount"
        Me.lblTotalWholesaleCredits.Top = 0.0625!
        Me.lblTotalWholesaleCredits.Width = 0.8854167!
        '
        'lblTotalResidentSales
        '
        Me.lblTotalResidentSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalResidentSales.Height = 0.2!
        Me.lblTotalResidentSales.HyperLink = Nothing
        Me.lblTotalResidentSales.Left = 0.0625!
        Me.lblTotalResidentSales.Name = "lblTotalResidentSales"
        Me.lblTotalResidentSales.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTotalResidentSales.Text = "Amount"
        Me.lblTotalResidentSales.Top = 0.0625!
        Me.lblTotalResidentSales.Width = 2.260417!
        '
        'lblTotalGrossProfitPercent
        '
        Me.lblTotalGrossProfitPercent.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalGrossProfitPercent.Height = 0.2!
        Me.lblTotalGrossProfitPercent.HyperLink = Nothing
        Me.lblTotalGrossProfitPercent.Left = 5.8125!
        Me.lblTotalGrossProfitPercent.Name = "lblTotalGrossProfitPercent"
        Me.lblTotalGrossProfitPercent.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTotalGrossProfitPercent.Text = "Amount"
        Me.lblTotalGrossProfitPercent.Top = 0.0625!
        Me.lblTotalGrossProfitPercent.Width = 0.572917!
        '
        'lblTotalWholesaleCost
        '
        Me.lblTotalWholesaleCost.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalWholesaleCost.Height = 0.2!
        Me.lblTotalWholesaleCost.HyperLink = Nothing
        Me.lblTotalWholesaleCost.Left = 3.1875!
        Me.lblTotalWholesaleCost.Name = "lblTotalWholesaleCost"
        Me.lblTotalWholesaleCost.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTotalWholesaleCost.Text = "Amount"
        Me.lblTotalWholesaleCost.Top = 0.0625!
        Me.lblTotalWholesaleCost.Width = 0.8854167!
        '
        'lblTotalResidentCredits
        '
        Me.lblTotalResidentCredits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalResidentCredits.Height = 0.2!
        Me.lblTotalResidentCredits.HyperLink = Nothing
        Me.lblTotalResidentCredits.Left = 2.3125!
        Me.lblTotalResidentCredits.Name = "lblTotalResidentCredits"
        Me.lblTotalResidentCredits.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTotalResidentCredits.Text = "Amount"
        Me.lblTotalResidentCredits.Top = 0.0625!
        Me.lblTotalResidentCredits.Width = 0.8854167!
        '
        'rptInvoices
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentSalesHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCreditHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholeCreditHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossProfitHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPercentHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEqualHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPlusHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtract2Hdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtractHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossProfitPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalGrossProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalWholesaleCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalResidentSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalGrossProfitPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalWholesaleCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalResidentCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Counts pages as their footers are formatted; txtPageCount supplies the total after the "of
    ''' ".
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' The increment comes before the label text is built, so the first footer reads "Page 1 of
        ' " followed by the total from txtPageCount.
        _iPageNumber += 1

        ' The site-name label is passed to ReportFooterSettings on every page, so its text is
        ' refreshed for each footer.
        ReportFooterSettings(lblSiteName)

        ' Set the current page number.
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' Print today's date.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

    End Sub

    ''' <summary>
    ''' Restarts page numbering at 1 each time the report runs.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Zeroing here means running the same report instance a second time starts from fresh
        ' totals instead of adding to the first run's.
        _iPageNumber = 0
        _TotalResidentSales = 0
        _TotalResidentCredits = 0
        _TotalWholesaleCost = 0
        _TotalWholesaleCredits = 0

        ' These calls run once per run, before any section is formatted, so the settings they
        ' apply are in place for the first page.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

    End Sub

    ''' <summary>
    ''' The page number is still 0 when the first page header is formatted, because the footer
    ''' increments it later, so the first page header always shows.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' From the second page on, _iPageNumber is at least 1, so whether the header shows is
            ' decided by Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter.
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The per-page title appears from the second page on; once made visible it stays visible
        ' for the rest of the run.
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        ' The title is copied from the field when the section is formatted, so a Title set before
        ' the run is what prints.
        lblTitle.Text = _sTitle

        ' SubTitle must not be Nothing, since its Length is read here; an empty subtitle hides the
        ' label.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim ds As Invoice
        Dim dsList As InvoiceList
        Dim dsDetailList As InvoiceDetailList

        Dim lSales As Long
        Dim lCredits As Long
        Dim lCost As Long
        Dim lCreditCost As Long
        Dim lProfit As Long
        Dim dProfit As Double

        Dim lTmpCredits As Long
        Dim lTmpCreditCost As Long
        Dim lTmpCost As Long

        ' FetchData leaves _Transaction as Nothing after the last item, and in that case the
        ' labels are left untouched.
        If _Transaction IsNot Nothing Then
            dsList = New InvoiceList
            dsDetailList = New InvoiceDetailList

            ' The invoice is found through the transaction's InvoiceID; when nothing matches, the
            ' row is still printed under the "UNKNOWN" reference.
            dsList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _Transaction.InvoiceID)

            ' Reset on every row, because a hidden credit invoice sets this to False and the
            ' section object is reused for the next record.
            Detail.Visible = True

            If dsList.Count > 0 Then

                ' When more than one invoice matches the ID, only the first one in the list
                ' supplies the reference and the credit flag.
                ds = dsList(0)
                lblInvoice.Text = ds.Reference

                ' Hidden credit invoices leave before any amount is added, so the report totals
                ' never include them.
                If ds.IsCredit And _ShowCredits = False Then
                    Detail.Visible = False
                    Exit Sub
                End If

            Else
                ' A transaction whose invoice cannot be found is still shown and summed under this
                ' reference.
                lblInvoice.Text = "UNKNOWN"
            End If

            ' The date printed is the transaction's posting date, not a date taken from the
            ' invoice.
            lblDate.Text = _Transaction.DatePosted.ToShortDateString

            ' With profit hidden nothing is looked up or totalled, so the footer totals stay at
            ' whatever they held.
            If _HideProfit = False Then

                ' Detail lines are looked up by the same InvoiceID, and each of the four total
                ' calls below reads this one list.
                dsDetailList.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, _Transaction.InvoiceID)
                ' Only lSales is kept from this call; the lTmp values are overwritten by each of
                ' the four calls and never read.
                dsDetailList.GetTotals("", 0, lSales, lTmpCredits, lTmpCost, lTmpCreditCost, True, False)
                ' Every amount is printed and then added to its running total in the same step, so
                ' the footer always matches the sum of the rows that were shown.
                lblResidentSales.Text = MoneyFormat(lSales)
                _TotalResidentSales += lSales

                dsDetailList.GetCreditTotals("", 0, lCredits, lTmpCredits, lTmpCost, lTmpCreditCost, True)
                lblResidentCredits.Text = MoneyFormat(lCredits)
                _TotalResidentCredits += lCredits

                dsDetailList.GetWholesaleTotals("", 0, lCost, lTmpCredits, lTmpCost, lTmpCreditCost, True)
                lblWholesaleCost.Text = MoneyFormat(lCost)
                _TotalWholesaleCost += lCost

                dsDetailList.GetWholesaleCreditTotals("", 0, lCreditCost, lTmpCredits, lTmpCost, lTmpCreditCost, True)
                lblWholesaleCredits.Text = MoneyFormat(lCreditCost)
                _TotalWholesaleCredits += lCreditCost

                ' Example: sales 10000, credits 500, cost 6000, credit cost 300 gives 10000 - 500
                ' - 6000 + 300 = 3800.
                lProfit = lSales - lCredits - lCost + lCreditCost
                lblGrossProfit.Text = MoneyFormat(lProfit)

                ' Net sales of zero or less would make the Long division return Infinity or NaN,
                ' so the percentage is shown as 0 instead.
                If lSales - lCredits > 0 Then
                    ' The division of Longs yields a Double; with the figures in the example
                    ' above, 3800 / (10000 - 500) * 100 gives 40.
                    dProfit = (lProfit / (lSales - lCredits)) * 100
                Else
                    dProfit = 0
                End If

                ' With the "#" pattern, 40 prints as "40 %", -12.5 as "-12.5 %", and 0 as just "
                ' %".
                lblGrossProfitPercent.Text = Format(dProfit, "######.##") & " %"

            End If
        End If

    End Sub

    ''' <summary>
    ''' Feeds one transaction per detail row from the enumerator taken in the Transactions setter;
    ''' at the end _Transaction becomes Nothing so Detail_Format writes nothing.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' Each successful MoveNext gives the engine one more detail row, and setting EOF to True
        ' ends the detail band.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing the current item here lets Detail_Format skip its work on any call made
            ' after the end of the list.
            _Transaction = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The total percentage comes from the summed amounts, not from averaging row percentages: 3800
    ''' profit on 9500 net sales gives 40 %.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        Dim lProfit As Long
        Dim dProfit As Double

        lblTotalResidentSales.Text = MoneyFormat(_TotalResidentSales)
        lblTotalResidentCredits.Text = MoneyFormat(_TotalResidentCredits)
        lblTotalWholesaleCost.Text = MoneyFormat(_TotalWholesaleCost)
        lblTotalWholesaleCredits.Text = MoneyFormat(_TotalWholesaleCredits)
        ' This uses the row formula on the sums: if a second row adds sales 2000 and cost 1500 to
        ' the earlier example, the totals 12000 - 500 - 7500 + 300 give 4300.
        lProfit = _TotalResidentSales - _TotalResidentCredits - _TotalWholesaleCost + _TotalWholesaleCredits
        lblTotalGrossProfit.Text = MoneyFormat(lProfit)

        ' The same guard as in the rows applies; when every row was skipped or profit was hidden,
        ' the totals stay at zero and the percentage prints as 0.
        If _TotalResidentSales - _TotalResidentCredits > 0 Then
            dProfit = (lProfit / (_TotalResidentSales - _TotalResidentCredits)) * 100
        Else
            dProfit = 0
        End If

        ' Continuing the example, 4300 / 11500 * 100 is about 37.3913, which the "######.##"
        ' pattern rounds to "37.39 %".
        lblTotalGrossProfitPercent.Text = Format(dProfit, "######.##") & " %"

    End Sub

End Class
