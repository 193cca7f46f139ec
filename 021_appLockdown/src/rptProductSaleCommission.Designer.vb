Imports GrapeCity.ActiveReports
Imports libLockdown

Partial Class rptProductSaleCommission
    Inherits Global.GrapeCity.ActiveReports.SectionReport
    Public Property BankAccounts As BankAccountList
    Public Property SaleEntity As FinancialEntity
    Dim _InvoiceDetails As New InvoiceDetailList
    Dim _Products As ProductList
    Dim _Product As Product
    Dim _ProductEnumerator As ProductList.ProductsEnumerator
    Dim _PriceList As PriceList
    Dim _Shade As Boolean = False
    Dim _StartDate As Date
    Dim _EndDate As Date
    Private _Prices As ProductPriceList
    Dim _TotalSales As Integer
    Dim _TotalTaxExempt As Integer
    Dim _TotalCommissionExempt As Integer
    Dim _TotalTaxableSales As Integer
    Dim _TotalTaxCollectedSeparately As Integer
    Dim _TotalResidentTaxes As Integer
    Dim _TotalWebTaxes As Integer

    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            _ProductEnumerator = _Products.GetLockedEnumerator()
        End Set
    End Property
    Public Property StartDate As DateTime
        Get
            Return _StartDate
        End Get
        Set(value As DateTime)
            _StartDate = value
        End Set
    End Property

    Public Property EndDate As DateTime
        Get
            Return _EndDate
        End Get
        Set(value As DateTime)
            _EndDate = value
        End Set
    End Property

    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblWebTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblResTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTTLWebTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTTLResTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblResSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
#Region "Properties"
    Dim _iPageNumber As Int64 = 0 'count each page
    Dim _sTitle As String = "" 'report title; set with Title property
    'report subtitle
    Dim _SubTitle As String 'subtitle for the report

    Public Property Title() As String 'report title
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Document.Name = Value 'set document name, not clear that this accomplishes anything
        End Set
    End Property


    Public Property SubTitle() As String 'subtitle
        Get
            Return _SubTitle
        End Get
        Set(ByVal Value As String)
            _SubTitle = Value
        End Set
    End Property

#End Region
    Public Sub New()
        MyBase.New()

        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing
        lblSubTitle = Nothing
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
        Shape14 = Nothing
        Label6 = Nothing
        Label8 = Nothing
        Line2 = Nothing
        Line3 = Nothing
        lblTitlePerPage = Nothing
        Label11 = Nothing
        Label13 = Nothing
        Label15 = Nothing
        Label17 = Nothing
        Label24 = Nothing
        Label25 = Nothing
        Label26 = Nothing
        Label34 = Nothing
        Label35 = Nothing
        lblCode = Nothing
        lblProduct = Nothing
        lblSales = Nothing
        lblQty = Nothing
        lblTaxableSales = Nothing
        lblExemptSales = Nothing
        lblTaxAmount = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        Shape15 = Nothing
        lblBorder = Nothing
        lbl1 = Nothing
        Label19 = Nothing
        lblSalesTaxLabel = Nothing
        lblGrossSales1 = Nothing
        lblTaxExempt = Nothing
        lblSalesTax = Nothing
        lblTTLSales = Nothing
        lblTTLTaxableSales = Nothing
        lblTTLExemptSales = Nothing
        Label27 = Nothing
        lblTotalTaxable = Nothing
        lblTTLTax = Nothing
        Label36 = Nothing
        lblCommissionableSales = Nothing
        Label37 = Nothing
        lblCommissionExempt = Nothing
        lblTTLCommissionSalesHDR = Nothing
        lblTTLCommissionSales = Nothing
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
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSales1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxExempt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTaxableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalTaxable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionExempt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLCommissionSalesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLCommissionSales As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptProductSaleCommission))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblBorder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCommissionSalesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCommissionSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLWebTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLResTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCommissionSalesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCommissionSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLWebTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLResTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblSales, Me.lblQty, Me.lblTaxableSales, Me.lblExemptSales, Me.lblTaxAmount, Me.lblWebTaxAmount, Me.lblResTaxAmount})
        Me.Detail.Height = 0.208!
        Me.Detail.Name = "Detail"
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 3.3555!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 4.3755!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "text-align: right; white-space: nowrap"
        Me.lblSales.Text = "Sales"
        Me.lblSales.Top = 0!
        Me.lblSales.Width = 0.7916667!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 3.8555!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.5!
        '
        'lblTaxableSales
        '
        Me.lblTaxableSales.Height = 0.2!
        Me.lblTaxableSales.HyperLink = Nothing
        Me.lblTaxableSales.Left = 5.1675!
        Me.lblTaxableSales.Name = "lblTaxableSales"
        Me.lblTaxableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxableSales.Text = "C. Sales"
        Me.lblTaxableSales.Top = 0!
        Me.lblTaxableSales.Width = 0.8125!
        '
        'lblExemptSales
        '
        Me.lblExemptSales.Height = 0.2!
        Me.lblExemptSales.HyperLink = Nothing
        Me.lblExemptSales.Left = 5.9805!
        Me.lblExemptSales.Name = "lblExemptSales"
        Me.lblExemptSales.Style = "text-align: right; white-space: nowrap"
        Me.lblExemptSales.Text = "C. Sales"
        Me.lblExemptSales.Top = 0!
        Me.lblExemptSales.Width = 0.8125!
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.Height = 0.2!
        Me.lblTaxAmount.HyperLink = Nothing
        Me.lblTaxAmount.Left = 8.1665!
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxAmount.Text = "Tax"
        Me.lblTaxAmount.Top = 0!
        Me.lblTaxAmount.Width = 0.6875!
        '
        'lblWebTaxAmount
        '
        Me.lblWebTaxAmount.Height = 0.2!
        Me.lblWebTaxAmount.HyperLink = Nothing
        Me.lblWebTaxAmount.Left = 7.4785!
        Me.lblWebTaxAmount.Name = "lblWebTaxAmount"
        Me.lblWebTaxAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblWebTaxAmount.Text = "Tax"
        Me.lblWebTaxAmount.Top = 0!
        Me.lblWebTaxAmount.Width = 0.6875!
        '
        'lblResTaxAmount
        '
        Me.lblResTaxAmount.Height = 0.2!
        Me.lblResTaxAmount.HyperLink = Nothing
        Me.lblResTaxAmount.Left = 6.7925!
        Me.lblResTaxAmount.Name = "lblResTaxAmount"
        Me.lblResTaxAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblResTaxAmount.Text = "Tax"
        Me.lblResTaxAmount.Top = 0!
        Me.lblResTaxAmount.Width = 0.6875!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.135417!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4079999!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.7505!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5840001!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.7505!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.08400007!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.3755!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.1465001!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.3755!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.2715001!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5005!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.2715001!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.3755!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3965001!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5005!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3965001!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5005!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.2715001!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.3755!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.2715001!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5005!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.1465001!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.313!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.08400007!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape15, Me.lblBorder, Me.lbl1, Me.Label19, Me.lblSalesTaxLabel, Me.lblGrossSales1, Me.lblTaxExempt, Me.lblSalesTax, Me.lblTTLSales, Me.lblTTLTaxableSales, Me.lblTTLExemptSales, Me.Label27, Me.lblTotalTaxable, Me.lblTTLTax, Me.Label36, Me.lblCommissionableSales, Me.Label37, Me.lblCommissionExempt, Me.lblTTLCommissionSalesHDR, Me.lblTTLCommissionSales, Me.lblTTLWebTax, Me.lblTTLResTax, Me.Label1, Me.lblResSalesTax, Me.Label3, Me.lblWebSalesTax})
        Me.ReportFooter.Height = 2.708333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Shape15
        '
        Me.Shape15.Height = 2.094!
        Me.Shape15.Left = 5.5655!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape15.Top = 0.553!
        Me.Shape15.Width = 3.26!
        '
        'lblBorder
        '
        Me.lblBorder.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblBorder.Height = 0.2!
        Me.lblBorder.HyperLink = Nothing
        Me.lblBorder.Left = 0.0!
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Style = "text-align: right; white-space: nowrap"
        Me.lblBorder.Text = ""
        Me.lblBorder.Top = 0.0625!
        Me.lblBorder.Width = 8.8535!
        '
        'lbl1
        '
        Me.lbl1.Height = 0.2!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 5.9505!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "text-align: right; white-space: nowrap"
        Me.lbl1.Text = "Gross Sales Subtotal:"
        Me.lbl1.Top = 0.6155!
        Me.lbl1.Width = 1.625!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 5.9505!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right; white-space: nowrap"
        Me.Label19.Text = "Less Tax Exempt Sales:"
        Me.Label19.Top = 0.803!
        Me.Label19.Width = 1.625!
        '
        'lblSalesTaxLabel
        '
        Me.lblSalesTaxLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTaxLabel.Height = 0.2!
        Me.lblSalesTaxLabel.HyperLink = Nothing
        Me.lblSalesTaxLabel.Left = 5.9505!
        Me.lblSalesTaxLabel.Name = "lblSalesTaxLabel"
        Me.lblSalesTaxLabel.Style = "font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblSalesTaxLabel.Text = "Collected Sales Tax:"
        Me.lblSalesTaxLabel.Top = 2.399!
        Me.lblSalesTaxLabel.Width = 1.625!
        '
        'lblGrossSales1
        '
        Me.lblGrossSales1.Height = 0.2!
        Me.lblGrossSales1.HyperLink = Nothing
        Me.lblGrossSales1.Left = 7.638!
        Me.lblGrossSales1.Name = "lblGrossSales1"
        Me.lblGrossSales1.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSales1.Text = "Total Sales:"
        Me.lblGrossSales1.Top = 0.6155!
        Me.lblGrossSales1.Width = 1.125!
        '
        'lblTaxExempt
        '
        Me.lblTaxExempt.Height = 0.2!
        Me.lblTaxExempt.HyperLink = Nothing
        Me.lblTaxExempt.Left = 7.638!
        Me.lblTaxExempt.Name = "lblTaxExempt"
        Me.lblTaxExempt.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxExempt.Text = "Total Sales:"
        Me.lblTaxExempt.Top = 0.803!
        Me.lblTaxExempt.Width = 1.125!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.HyperLink = Nothing
        Me.lblSalesTax.Left = 7.5755!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblSalesTax.Text = "Total Sales:"
        Me.lblSalesTax.Top = 2.399!
        Me.lblSalesTax.Width = 1.209!
        '
        'lblTTLSales
        '
        Me.lblTTLSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLSales.Height = 0.2!
        Me.lblTTLSales.HyperLink = Nothing
        Me.lblTTLSales.Left = 4.0425!
        Me.lblTTLSales.Name = "lblTTLSales"
        Me.lblTTLSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLSales.Text = "Sales"
        Me.lblTTLSales.Top = 0.062!
        Me.lblTTLSales.Width = 1.125!
        '
        'lblTTLTaxableSales
        '
        Me.lblTTLTaxableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTaxableSales.Height = 0.2!
        Me.lblTTLTaxableSales.HyperLink = Nothing
        Me.lblTTLTaxableSales.Left = 5.1045!
        Me.lblTTLTaxableSales.Name = "lblTTLTaxableSales"
        Me.lblTTLTaxableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTaxableSales.Text = "Sales"
        Me.lblTTLTaxableSales.Top = 0.062!
        Me.lblTTLTaxableSales.Width = 0.875!
        '
        'lblTTLExemptSales
        '
        Me.lblTTLExemptSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLExemptSales.Height = 0.2!
        Me.lblTTLExemptSales.HyperLink = Nothing
        Me.lblTTLExemptSales.Left = 5.9795!
        Me.lblTTLExemptSales.Name = "lblTTLExemptSales"
        Me.lblTTLExemptSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLExemptSales.Text = "Sales"
        Me.lblTTLExemptSales.Top = 0.062!
        Me.lblTTLExemptSales.Width = 0.8125!
        '
        'Label27
        '
        Me.Label27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 5.9505!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "text-align: right; white-space: nowrap"
        Me.Label27.Text = "Taxable Sales:"
        Me.Label27.Top = 0.9904999!
        Me.Label27.Width = 1.625!
        '
        'lblTotalTaxable
        '
        Me.lblTotalTaxable.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalTaxable.Height = 0.2!
        Me.lblTotalTaxable.HyperLink = Nothing
        Me.lblTotalTaxable.Left = 7.5755!
        Me.lblTotalTaxable.Name = "lblTotalTaxable"
        Me.lblTotalTaxable.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxable.Text = "Total Sales:"
        Me.lblTotalTaxable.Top = 0.9904999!
        Me.lblTotalTaxable.Width = 1.1875!
        '
        'lblTTLTax
        '
        Me.lblTTLTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax.Height = 0.2!
        Me.lblTTLTax.HyperLink = Nothing
        Me.lblTTLTax.Left = 8.1665!
        Me.lblTTLTax.Name = "lblTTLTax"
        Me.lblTTLTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax.Text = "Sales"
        Me.lblTTLTax.Top = 0.062!
        Me.lblTTLTax.Width = 0.6875!
        '
        'Label36
        '
        Me.Label36.Height = 0.2!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 5.8255!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "text-align: right; white-space: nowrap"
        Me.Label36.Text = "Commissionable Sales:"
        Me.Label36.Top = 1.4905!
        Me.Label36.Width = 1.75!
        '
        'lblCommissionableSales
        '
        Me.lblCommissionableSales.Height = 0.2!
        Me.lblCommissionableSales.HyperLink = Nothing
        Me.lblCommissionableSales.Left = 7.5755!
        Me.lblCommissionableSales.Name = "lblCommissionableSales"
        Me.lblCommissionableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionableSales.Text = "Total Sales:"
        Me.lblCommissionableSales.Top = 1.4905!
        Me.lblCommissionableSales.Width = 1.1875!
        '
        'Label37
        '
        Me.Label37.Height = 0.2!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 5.8255!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "text-align: right; white-space: nowrap"
        Me.Label37.Text = "Commission Exempt Sales:"
        Me.Label37.Top = 1.303!
        Me.Label37.Width = 1.75!
        '
        'lblCommissionExempt
        '
        Me.lblCommissionExempt.Height = 0.2!
        Me.lblCommissionExempt.HyperLink = Nothing
        Me.lblCommissionExempt.Left = 7.5755!
        Me.lblCommissionExempt.Name = "lblCommissionExempt"
        Me.lblCommissionExempt.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionExempt.Text = "Total Sales:"
        Me.lblCommissionExempt.Top = 1.303!
        Me.lblCommissionExempt.Width = 1.1875!
        '
        'lblTTLCommissionSalesHDR
        '
        Me.lblTTLCommissionSalesHDR.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTTLCommissionSalesHDR.Height = 0.2!
        Me.lblTTLCommissionSalesHDR.HyperLink = Nothing
        Me.lblTTLCommissionSalesHDR.Left = 5.9505!
        Me.lblTTLCommissionSalesHDR.Name = "lblTTLCommissionSalesHDR"
        Me.lblTTLCommissionSalesHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLCommissionSalesHDR.Text = "Commission"
        Me.lblTTLCommissionSalesHDR.Top = 1.678!
        Me.lblTTLCommissionSalesHDR.Width = 1.625!
        '
        'lblTTLCommissionSales
        '
        Me.lblTTLCommissionSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTTLCommissionSales.Height = 0.2!
        Me.lblTTLCommissionSales.HyperLink = Nothing
        Me.lblTTLCommissionSales.Left = 7.5755!
        Me.lblTTLCommissionSales.Name = "lblTTLCommissionSales"
        Me.lblTTLCommissionSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLCommissionSales.Text = "Total Sales:"
        Me.lblTTLCommissionSales.Top = 1.678!
        Me.lblTTLCommissionSales.Width = 1.1875!
        '
        'lblTTLWebTax
        '
        Me.lblTTLWebTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLWebTax.Height = 0.2!
        Me.lblTTLWebTax.HyperLink = Nothing
        Me.lblTTLWebTax.Left = 7.4785!
        Me.lblTTLWebTax.Name = "lblTTLWebTax"
        Me.lblTTLWebTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLWebTax.Text = "Sales"
        Me.lblTTLWebTax.Top = 0.06200004!
        Me.lblTTLWebTax.Width = 0.6875!
        '
        'lblTTLResTax
        '
        Me.lblTTLResTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLResTax.Height = 0.2!
        Me.lblTTLResTax.HyperLink = Nothing
        Me.lblTTLResTax.Left = 6.7925!
        Me.lblTTLResTax.Name = "lblTTLResTax"
        Me.lblTTLResTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLResTax.Text = "Sales"
        Me.lblTTLResTax.Top = 0.06200004!
        Me.lblTTLResTax.Width = 0.6875!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.5655!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: right; white-space: nowrap"
        Me.Label1.Text = "Collected Resident Sales Tax:"
        Me.Label1.Top = 1.999!
        Me.Label1.Width = 2.01!
        '
        'lblResSalesTax
        '
        Me.lblResSalesTax.Height = 0.2!
        Me.lblResSalesTax.HyperLink = Nothing
        Me.lblResSalesTax.Left = 7.659999!
        Me.lblResSalesTax.Name = "lblResSalesTax"
        Me.lblResSalesTax.Style = "font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblResSalesTax.Text = "Total Sales:"
        Me.lblResSalesTax.Top = 1.999!
        Me.lblResSalesTax.Width = 1.125!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.8255!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: right; white-space: nowrap"
        Me.Label3.Text = "Collected Web Sales Tax:"
        Me.Label3.Top = 2.199!
        Me.Label3.Width = 1.75!
        '
        'lblWebSalesTax
        '
        Me.lblWebSalesTax.Height = 0.2!
        Me.lblWebSalesTax.HyperLink = Nothing
        Me.lblWebSalesTax.Left = 7.6595!
        Me.lblWebSalesTax.Name = "lblWebSalesTax"
        Me.lblWebSalesTax.Style = "font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblWebSalesTax.Text = "Total Sales:"
        Me.lblWebSalesTax.Top = 2.199!
        Me.lblWebSalesTax.Width = 1.125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label11, Me.Label13, Me.Label15, Me.Label17, Me.Label24, Me.Label25, Me.Label26, Me.Label34, Me.Label35, Me.TextBox1, Me.TextBox2, Me.Label2, Me.Label4})
        Me.PageHeader.Height = 0.6979167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 8.8535!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 10pt; font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.5!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 2.0625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0005000234!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 8.8535!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 8.8535!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.688!
        '
        'Line3
        '
        Me.Line3.Height = 0.0004999936!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.312!
        Me.Line3.Width = 8.8535!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.8535!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.312!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.7505!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 4.543!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label11.Text = "Sales"
        Me.Label11.Top = 0.5005!
        Me.Label11.Width = 0.625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.7305!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label13.Text = "Qty"
        Me.Label13.Top = 0.5005!
        Me.Label13.Width = 0.625!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 5.168!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label15.Text = "Taxable"
        Me.Label15.Top = 0.313!
        Me.Label15.Width = 0.8125!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.293!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label17.Text = "Sales"
        Me.Label17.Top = 0.5005!
        Me.Label17.Width = 0.6875!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 6.1055!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label24.Text = "Sales"
        Me.Label24.Top = 0.5005!
        Me.Label24.Width = 0.6875!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 5.9805!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label25.Text = "Tax Exempt"
        Me.Label25.Top = 0.313!
        Me.Label25.Width = 0.8125!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 4.3555!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label26.Text = "Gross"
        Me.Label26.Top = 0.313!
        Me.Label26.Width = 0.8125!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 8.2915!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label34.Text = "Tax"
        Me.Label34.Top = 0.3!
        Me.Label34.Width = 0.5625!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 8.1665!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label35.Text = "Collected"
        Me.Label35.Top = 0.4875!
        Me.Label35.Width = 0.6875!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.188!
        Me.TextBox1.Left = 7.4795!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-weight: bold; text-align: right"
        Me.TextBox1.Text = "Web Tax"
        Me.TextBox1.Top = 0.312!
        Me.TextBox1.Width = 0.6870003!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.201!
        Me.TextBox2.Left = 6.7925!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-weight: bold; text-align: right"
        Me.TextBox2.Text = "Res Tax"
        Me.TextBox2.Top = 0.312!
        Me.TextBox2.Width = 0.6870003!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.7905!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label2.Text = "Collected"
        Me.Label2.Top = 0.487!
        Me.Label2.Width = 0.6875!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 7.4785!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label4.Text = "Collected"
        Me.Label4.Top = 0.487!
        Me.Label4.Width = 0.6875!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.55225!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.4065!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.062!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.000500001!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.062!
        Me.Line1.Width = 8.8535!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 8.8535!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.062!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8535!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.062!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.541!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.062!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.4810001!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; ddo-char-set: 1"
        Me.lblPrintDate.Text = "Printed"
        Me.lblPrintDate.Top = 0.07099998!
        Me.lblPrintDate.Width = 1.0!
        '
        'rptProductSaleCommission
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.875001!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
                "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCommissionSalesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCommissionSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLWebTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLResTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
