''' <summary>
''' Builds a one-page-per-run invoice list in which each detail row is one invoice: its sales are
''' split by whether the vendor price equals the resident price, and tax and commission are shown
''' beside them. Grand totals appear in the report footer. The caller sets Invoices, which captures
''' an enumerator, and Title and SubTitle before running the report. For each row, FetchData
''' advances the enumerator and loads that invoice's inventory lines into the shared
''' _InventoryDetails, and Detail_Format then totals those lines and adds them to the running sums
''' that ReportFooter_Format prints. The page footer increments _iPageNumber, and the page header
''' reads it to tell the first page from later ones.
''' </summary>
Public Class rptINVPeriodInvoiceList
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Running sums that start at zero with the instance, grow in Detail_Format and are printed
    ''' only by ReportFooter_Format.
    ''' </summary>
    Private _TotalCommission As Integer
    Private _TotalResidentCost As Integer
    Private _TotalTax As Integer
    Private _TotalNonCommissionable As Integer
    Private _TotalCommissionable As Integer
    ''' <summary>
    ''' Created by the Invoices setter; FetchData advances it once per detail row, so a run consumes
    ''' it from the first invoice on.
    ''' </summary>
    Private _InvoicesEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Invoice fetched most recently; Nothing until the first FetchData that finds an invoice.
    ''' </summary>
    Private _Invoice As libLockdown.Transaction
    ''' <summary>
    ''' One list reused for every invoice: DBFind in FetchData refills it, and Detail_Format reads
    ''' its totals right after.
    ''' </summary>
    Private _InventoryDetails As New libLockdown.InventoryDetailList
    Private _Invoices As libLockdown.TransactionList
    ''' <summary>
    ''' Shared between the page footer, which increments it, and the page header, which tests it for
    ''' zero.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Invoices() As libLockdown.TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As libLockdown.TransactionList)
            _Invoices = value
            ' Assigning the list also restarts enumeration at its first invoice, so the value must
            ' not be Nothing when GetEnumerator is called on it.
            _InvoicesEnumerator = _Invoices.GetEnumerator
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            ' Also names the generated document.
            _sTitle = value
            Me.Document.Name = value
        End Set
    End Property
    ''' <summary>
    ''' Optional text; ReportHeader_Format shows its box only when the value is non-empty.
    ''' </summary>
    Public Property SubTitle As String
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the Format handlers to these sections,
    ''' which InitializeComponent creates.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
#Region "ActiveReport Designer generated code"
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
    Private lblSubtitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonCommissionSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonCommissionTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionableTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVPeriodInvoiceList))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblSubtitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCommissionableSales = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNonCommissionSales = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblResidentCost = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblResidentTax = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCommission = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCommissionTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblResidentCount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTaxTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblResidentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNonCommissionTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCommissionableTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCommissionSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCommissionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionableTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReference, Me.lblCommissionableSales, Me.lblNonCommissionSales, Me.lblResidentCost, Me.lblResidentTax, Me.lblCommission})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubtitle})
        Me.ReportHeader.Height = 0.8631945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCommissionTotal, Me.lblResidentCount, Me.lblTaxTotal, Me.lblResidentTotal, Me.lblNonCommissionTotal, Me.lblCommissionableTotal})
        Me.ReportFooter.Height = 0.3534722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label8, Me.Line2, Me.Line3, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13})
        Me.PageHeader.Height = 0.8125!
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
        'lblSubtitle
        '
        Me.lblSubtitle.Height = 0.2!
        Me.lblSubtitle.Left = 0.5!
        Me.lblSubtitle.Name = "lblSubtitle"
        Me.lblSubtitle.Style = "text-align: center"
        Me.lblSubtitle.Text = "Subtitle"
        Me.lblSubtitle.Top = 0.5625!
        Me.lblSubtitle.Width = 5.5!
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.25!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "vertical-align: bottom"
        Me.Label8.Text = "Reference"
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 0.75!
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
        Me.Line3.Height = 0!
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
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.4375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "vertical-align: bottom"
        Me.Label9.Text = "Resident Cost"
        Me.Label9.Top = 0.5!
        Me.Label9.Width = 1.0!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.5625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "vertical-align: bottom"
        Me.Label10.Text = "Resident Tax"
        Me.Label10.Top = 0.5!
        Me.Label10.Width = 0.875!
        '
        'Label11
        '
        Me.Label11.Height = 0.3875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.125!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: center; vertical-align: bottom"
        Me.Label11.Text = "Non Commissionable"
        Me.Label11.Top = 0.3125!
        Me.Label11.Width = 1.125!
        '
        'Label12
        '
        Me.Label12.Height = 0.3875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 1.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: center; vertical-align: bottom"
        Me.Label12.Text = "Commissionable"
        Me.Label12.Top = 0.3125!
        Me.Label12.Width = 1.125!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 5.5625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "vertical-align: bottom"
        Me.Label13.Text = "Commission"
        Me.Label13.Top = 0.5!
        Me.Label13.Width = 1.0!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.2!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 0.125!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "text-align: right; white-space: nowrap"
        Me.lblReference.Text = "123"
        Me.lblReference.Top = 0!
        Me.lblReference.Width = 0.7604167!
        '
        'lblCommissionableSales
        '
        Me.lblCommissionableSales.Height = 0.2!
        Me.lblCommissionableSales.HyperLink = Nothing
        Me.lblCommissionableSales.Left = 0.9895833!
        Me.lblCommissionableSales.Name = "lblCommissionableSales"
        Me.lblCommissionableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionableSales.Text = "$99999.99"
        Me.lblCommissionableSales.Top = 0!
        Me.lblCommissionableSales.Width = 1.072917!
        '
        'lblNonCommissionSales
        '
        Me.lblNonCommissionSales.Height = 0.2!
        Me.lblNonCommissionSales.HyperLink = Nothing
        Me.lblNonCommissionSales.Left = 2.125!
        Me.lblNonCommissionSales.Name = "lblNonCommissionSales"
        Me.lblNonCommissionSales.Style = "text-align: right; white-space: nowrap"
        Me.lblNonCommissionSales.Text = "$99999.99"
        Me.lblNonCommissionSales.Top = 0!
        Me.lblNonCommissionSales.Width = 1.072917!
        '
        'lblResidentCost
        '
        Me.lblResidentCost.Height = 0.2!
        Me.lblResidentCost.HyperLink = Nothing
        Me.lblResidentCost.Left = 3.3125!
        Me.lblResidentCost.Name = "lblResidentCost"
        Me.lblResidentCost.Style = "text-align: right; white-space: nowrap"
        Me.lblResidentCost.Text = "$99999.99"
        Me.lblResidentCost.Top = 0!
        Me.lblResidentCost.Width = 1.0!
        '
        'lblResidentTax
        '
        Me.lblResidentTax.Height = 0.2!
        Me.lblResidentTax.HyperLink = Nothing
        Me.lblResidentTax.Left = 4.375!
        Me.lblResidentTax.Name = "lblResidentTax"
        Me.lblResidentTax.Style = "text-align: right; white-space: nowrap"
        Me.lblResidentTax.Text = "$99999.99"
        Me.lblResidentTax.Top = 0!
        Me.lblResidentTax.Width = 1.010417!
        '
        'lblCommission
        '
        Me.lblCommission.Height = 0.2!
        Me.lblCommission.HyperLink = Nothing
        Me.lblCommission.Left = 5.4375!
        Me.lblCommission.Name = "lblCommission"
        Me.lblCommission.Style = "text-align: right; white-space: nowrap"
        Me.lblCommission.Text = "$99999.99"
        Me.lblCommission.Top = 0!
        Me.lblCommission.Width = 0.8854167!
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
        'lblCommissionTotal
        '
        Me.lblCommissionTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCommissionTotal.Height = 0.2!
        Me.lblCommissionTotal.HyperLink = Nothing
        Me.lblCommissionTotal.Left = 5.375!
        Me.lblCommissionTotal.Name = "lblCommissionTotal"
        Me.lblCommissionTotal.Style = "text-align: right"
        Me.lblCommissionTotal.Text = "Total"
        Me.lblCommissionTotal.Top = 0.0625!
        Me.lblCommissionTotal.Width = 0.9375!
        '
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 0.125!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = ""
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 1.0625!
        '
        'lblTaxTotal
        '
        Me.lblTaxTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTaxTotal.Height = 0.2!
        Me.lblTaxTotal.HyperLink = Nothing
        Me.lblTaxTotal.Left = 4.3125!
        Me.lblTaxTotal.Name = "lblTaxTotal"
        Me.lblTaxTotal.Style = "text-align: right"
        Me.lblTaxTotal.Text = "Total"
        Me.lblTaxTotal.Top = 0.0625!
        Me.lblTaxTotal.Width = 1.0625!
        '
        'lblResidentTotal
        '
        Me.lblResidentTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentTotal.Height = 0.2!
        Me.lblResidentTotal.HyperLink = Nothing
        Me.lblResidentTotal.Left = 3.1875!
        Me.lblResidentTotal.Name = "lblResidentTotal"
        Me.lblResidentTotal.Style = "text-align: right"
        Me.lblResidentTotal.Text = "Total"
        Me.lblResidentTotal.Top = 0.0625!
        Me.lblResidentTotal.Width = 1.125!
        '
        'lblNonCommissionTotal
        '
        Me.lblNonCommissionTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNonCommissionTotal.Height = 0.2!
        Me.lblNonCommissionTotal.HyperLink = Nothing
        Me.lblNonCommissionTotal.Left = 2.0625!
        Me.lblNonCommissionTotal.Name = "lblNonCommissionTotal"
        Me.lblNonCommissionTotal.Style = "text-align: right"
        Me.lblNonCommissionTotal.Text = "Total"
        Me.lblNonCommissionTotal.Top = 0.0625!
        Me.lblNonCommissionTotal.Width = 1.125!
        '
        'lblCommissionableTotal
        '
        Me.lblCommissionableTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCommissionableTotal.Height = 0.2!
        Me.lblCommissionableTotal.HyperLink = Nothing
        Me.lblCommissionableTotal.Left = 1.1875!
        Me.lblCommissionableTotal.Name = "lblCommissionableTotal"
        Me.lblCommissionableTotal.Style = "text-align: right"
        Me.lblCommissionableTotal.Text = "Total"
        Me.lblCommissionableTotal.Top = 0.0625!
        Me.lblCommissionableTotal.Width = 0.875!
        '
        'rptINVPeriodInvoiceList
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCommissionSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCommissionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionableTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region
    ''' <summary>
    ''' Runs once per page, so page N shows N here and later page headers see a counter above zero.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ' Hands the site-name label to a shared helper, replacing its designer placeholder text.
        modPrinting.ReportFooterSettings(lblSiteName)
        ' txtPageCount follows this label and supplies the total page count after "of ".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The date is taken when each footer is formatted, not when the report object is built.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once before any section is formatted, so the section styling applied by the modReports
    ''' helpers is in place for every page.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Resets the counter so a new run numbers its pages from 1.
        _iPageNumber = 0
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page footer increments _iPageNumber, so the counter is still 0 while the first
        ' page's header is formatted. The first header is always shown, and later headers follow
        ' the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' Headers after the first show or hide according to the global ShowReportHeaderFooter
            ' user option.
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' The per-page title appears only from the second page on. The first page already shows
        ' lblTitle in the report header.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    ''' <summary>
    ''' Formatted once at the start of the run, so it uses the Title and SubTitle values set before
    ''' the report ran.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        ' An empty or Nothing subtitle hides the subtitle box.
        If Not String.IsNullOrEmpty(SubTitle) Then
            lblSubtitle.Text = SubTitle
            lblSubtitle.Visible = True
        Else
            lblSubtitle.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Splits the current invoice's loaded lines into commissionable and non-commissionable sums,
    ''' prints them with tax and commission, and adds them to the report totals. The filter strings
    ''' passed to the total calls choose the lines, and each call returns its sums through the
    ''' locals below.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        Dim iNonComSalesPrice As Long
        Dim iNonComSalesTax As Long
        Dim iNonComTotal As Long
        Dim iNonComQty As Long
        Dim iComSalesPrice As Long
        Dim iComSalesTax As Long
        Dim iComTotal As Long
        Dim iComQty As Long
        Dim iWholesalePrice As Long
        Dim iWholesaleTax As Long
        Dim iWholesaleTotal As Long
        Dim iWholesaleQty As Long

        ' Skips the row when no invoice has been fetched.
        If _Invoice Is Nothing = False Then
            Detail.Visible = True
            lblReference.Text = _Invoice.Reference

            ' Lines whose vendor price equals the resident price count as non-commissionable.
            ' Lines whose prices differ count as commissionable.
            _InventoryDetails.GetResidentTotals("VendorPrice = ResidentPrice", iNonComSalesPrice, iNonComSalesTax, iNonComTotal, iNonComQty, True)
            _InventoryDetails.GetResidentTotals("VendorPrice <> ResidentPrice", iComSalesPrice, iComSalesTax, iComTotal, iComQty, True)
            ' The wholesale total uses the same commissionable filter, so it can be subtracted
            ' from iComSalesPrice.
            _InventoryDetails.GetWholesaleTotals("VendorPrice <> ResidentPrice", iWholesalePrice, iWholesaleTax, iWholesaleTotal, iWholesaleQty, True)


            ' MoneyFormat turns each summed amount into the text for its column.
            lblCommissionableSales.Text = modGeneral.MoneyFormat(iComSalesPrice)
            lblNonCommissionSales.Text = modGeneral.MoneyFormat(iNonComSalesPrice)
            ' Resident cost and tax cover both the commissionable and non-commissionable lines.
            lblResidentCost.Text = modGeneral.MoneyFormat(iComSalesPrice + iNonComSalesPrice)
            lblResidentTax.Text = modGeneral.MoneyFormat(iComSalesTax + iNonComSalesTax)
            ' Commission is the commissionable resident price less its wholesale price. For
            ' example, 1250 in sales with 1000 wholesale gives 250.
            lblCommission.Text = modGeneral.MoneyFormat(iComSalesPrice - iWholesalePrice)
            ' These running totals grow with every formatted detail row and are only printed in
            ' ReportFooter_Format.
            _TotalCommission += (iComSalesPrice - iWholesalePrice)
            _TotalCommissionable += iComSalesPrice
            _TotalNonCommissionable += iNonComSalesPrice
            _TotalTax += iComSalesTax + iNonComSalesTax
            ' For a row with 1250 commissionable and 400 non-commissionable sales, the
            ' resident-cost total grows by 1650 and the commissionable total by 1250.
            _TotalResidentCost += iComSalesPrice + iNonComSalesPrice
        End If
    End Sub


    ''' <summary>
    ''' Runs before Detail.Format for each row, so the inventory details loaded here are the ones
    ''' Detail_Format totals. Setting EOF to True ends the detail rows. Invoices must be set before
    ''' the report runs, or _InvoicesEnumerator is Nothing here.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' MoveNext returns False after the last invoice, which sets EOF; an empty list yields no
        ' detail rows, and the footer totals stay at zero.
        If _InvoicesEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Invoice = _InvoicesEnumerator.Current
            ' Replaces the shared detail list with this invoice's sale lines, found by its
            ' TransactionID, before Detail_Format filters them by price.
            _InventoryDetails.DBFind(True, libLockdown.InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, _Invoice.TransactionID)
        Else
            eArgs.EOF = True
        End If
    End Sub


    ''' <summary>
    ''' Formatted once after the last detail row, so each total is the sum over every row
    ''' Detail_Format handled.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As System.EventArgs) Handles ReportFooter.Format
        lblCommissionTotal.Text = modGeneral.MoneyFormat(_TotalCommission)
        lblCommissionableTotal.Text = modGeneral.MoneyFormat(_TotalCommissionable)
        lblNonCommissionTotal.Text = modGeneral.MoneyFormat(_TotalNonCommissionable)
        lblResidentTotal.Text = modGeneral.MoneyFormat(_TotalResidentCost)
        lblTaxTotal.Text = modGeneral.MoneyFormat(_TotalTax)
    End Sub

End Class
