' Builds a printable commission report for one invoice. It shows one detail row per product, with
' gross, tax, exempt and commissionable amounts, and footer totals that end in a commission
' figure. ActiveReports drives the flow: ReportStart decides tax visibility and rewinds the
' product enumerator, FetchData advances to the next product, Detail_Format totals that product
' from InvoiceDetails into running fields, and ReportFooter_Format prints those fields and clears
' them. The caller must assign Invoice, ReferenceInvoice, InvoiceDetails, Products,
' CommissionPercent, Title and SubTitle before running. ReferenceInvoice queries the database as
' soon as it is set, to find the transfer transaction used for the rounding adjustment.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptCommissionTransferDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Invoice is read twice: its InvoiceID in the ReferenceInvoice setter, and its IsCredit flag
    ''' in ReportFooter_Format, which decides whether a rounding adjustment can apply.
    ''' </summary>
    Public Property Invoice As Invoice

    Private _ReferenceInvoice As Invoice

    ''' <summary>
    ''' The setter does more than store the value. It loads this invoice's transactions and keeps
    ''' the first one that credits a transaction on the reference invoice, so ReportFooter_Format
    ''' can compare its amount with the computed commission.
    ''' </summary>
    Public Property ReferenceInvoice As Invoice
        Get
            Return _ReferenceInvoice
        End Get
        Set(value As Invoice)
            _ReferenceInvoice = value

            ' This list exists only to supply the ID list for the filter below, and it goes out of
            ' scope when the setter returns.
            Dim ReferenceTransactions As New TransactionList
            ' Invoice must be set before ReferenceInvoice, because this line reads
            ' Invoice.InvoiceID. Each assignment reloads _Transactions from the database.
            _Transactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)
            ' This loads the reference invoice's transactions for the user's default sale entity.
            ' Their IDs become the set that this invoice's credit transactions must point back to.
            ReferenceTransactions.DBFind(True, TransactionList.DBFindEnum.dbfindFromInvoiceSaleEntity, _ReferenceInvoice.InvoiceID, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID(""), 0)

            ' This keeps only this invoice's transactions that credit a transaction on the
            ' reference invoice for the default sale entity. The first match becomes the transfer
            ' transaction. If nothing matches, _TransferTransaction keeps whatever value it
            ' already had.
            _Transactions.ActivateFilter("CreditOrigTransID IN " & ReferenceTransactions.BuildTransactionIDList, "", DataViewRowState.CurrentRows)

            ' With an empty filtered list, the earlier _TransferTransaction is left in place. For
            ' a new report instance that means Nothing, and the footer then hides the rounding
            ' line.
            If _Transactions.Count > 0 Then
                _TransferTransaction = _Transactions.Item(0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CommissionPercent only sets the label text in ReportFooter_Format. The printed commission
    ''' amount comes from InvoiceDetails.GetTotals, not from this value.
    ''' </summary>
    Public Property CommissionPercent As Decimal
    ''' <summary>
    ''' InvoiceDetails is read in ReportStart, in every Detail_Format and in ReportFooter_Format, so
    ''' it must be non-null for the whole run.
    ''' </summary>
    Public Property InvoiceDetails As InvoiceDetailList
    ''' <summary>
    ''' The enumerator is created in the Products setter and again in ReportStart. FetchData
    ''' advances it one product per detail row.
    ''' </summary>
    Dim _ProductEnumerator As ProductList.ProductsEnumerator

    Private _Products As ProductList
    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            ' FetchData walks this enumerator, so Products must be assigned before the report
            ' runs.
            _ProductEnumerator = _Products.GetLockedEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Holds the product for the current detail row. FetchData sets it and Detail_Format reads it,
    ''' and Nothing marks the end of the data.
    ''' </summary>
    Private _Product As Product
    ''' <summary>
    ''' One list instance is reused, and each ReferenceInvoice assignment reloads it and re-applies
    ''' its filter.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' The matching credit transaction found by the ReferenceInvoice setter. ReportFooter_Format
    ''' compares its negated WriteAmount with the total commission.
    ''' </summary>
    Private _TransferTransaction As Transaction
    ''' <summary>
    ''' The running totals below are added to by Detail_Format for each visible row.
    ''' ReportFooter_Format prints them and then resets them to zero.
    ''' </summary>
    Private _TotalSales As Integer
    Private _TotalCommissionExempt As Integer
    Private _TotalTaxCollectedSeparately As Integer
    Private _TotalCommission As Integer
    ''' <summary>
    ''' ReportStart ORs this flag across the taxable settings of the price lists. It controls the
    ''' tax header, row and footer labels, but not the arithmetic.
    ''' </summary>
    Private _ShowTax As Boolean = False

    ''' <summary>
    ''' Counts the page footers formatted so far, so PageHeader_Format can tell the first page
    ''' (value 0) from later pages.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Setting the title also names the generated document.
            Me.Document.Name = Value
        End Set
    End Property
    Public Property SubTitle As String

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
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxCollected As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissonLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFooterGrossSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFooterExempt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFooterSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLCommissionable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFooterCommissionLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFooterCommissionableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFooterCommissionTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRoundingAdjustment As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' The controls are set to Nothing before InitializeComponent, which then creates and lays out
    ''' each of them and adds the sections in order.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.Detail = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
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
        Me.lblSubTitle = Nothing
        Me.Shape14 = Nothing
        Me.Label6 = Nothing
        Me.Label8 = Nothing
        Me.Line2 = Nothing
        Me.Line3 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Label11 = Nothing
        Me.Label13 = Nothing
        Me.Label15 = Nothing
        Me.Label17 = Nothing
        Me.Label24 = Nothing
        Me.Label26 = Nothing
        Me.Label35 = Nothing
        Me.lblCode = Nothing
        Me.lblProduct = Nothing
        Me.lblSales = Nothing
        Me.lblQty = Nothing
        Me.lblTaxCollected = Nothing
        Me.lblExemptSales = Nothing
        Me.lblCommissionable = Nothing
        Me.lblSiteName = Nothing
        Me.Line1 = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.Shape15 = Nothing
        Me.lblBorder = Nothing
        Me.lbl1 = Nothing
        Me.Label19 = Nothing
        Me.lblCommissonLabel = Nothing
        Me.lblFooterGrossSales = Nothing
        Me.lblFooterExempt = Nothing
        Me.lblTTLSales = Nothing
        Me.lblTTLTax = Nothing
        Me.lblTTLExemptSales = Nothing
        Me.Label27 = Nothing
        Me.lblFooterSalesTax = Nothing
        Me.lblTTLCommissionable = Nothing
        Me.lblFooterCommissionLabel = Nothing
        Me.lblFooterCommissionableSales = Nothing
        Me.lblFooterCommissionTotal = Nothing
        Me.lblRoundingAdjustment = Nothing
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' These are declared WithEvents so that the Handles clauses on the Format handlers below bind
    ''' to these section instances.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCommissionTransferDetails))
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
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblBorder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissonLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFooterGrossSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFooterExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFooterSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCommissionable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFooterCommissionLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFooterCommissionableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFooterCommissionTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRoundingAdjustment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissonLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCommissionable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterCommissionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterCommissionableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterCommissionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRoundingAdjustment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblSales, Me.lblQty, Me.lblTaxCollected, Me.lblExemptSales, Me.lblCommissionable})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8541667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape15, Me.lblBorder, Me.lbl1, Me.Label19, Me.lblCommissonLabel, Me.lblFooterGrossSales, Me.lblFooterExempt, Me.lblTTLSales, Me.lblTTLTax, Me.lblTTLExemptSales, Me.Label27, Me.lblFooterSalesTax, Me.lblTTLCommissionable, Me.lblFooterCommissionLabel, Me.lblFooterCommissionableSales, Me.lblFooterCommissionTotal, Me.lblRoundingAdjustment})
        Me.ReportFooter.Height = 2.145139!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label11, Me.Label13, Me.Label15, Me.Label17, Me.Label24, Me.Label26, Me.Label35})
        Me.PageHeader.Height = 0.71875!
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
        Me.lblTitle.Left = 0.6875!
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
        Me.Shape2.Left = 0.3125!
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
        Me.Shape3.Left = 0.3125!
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
        Me.Shape4.Left = 0.4375!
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
        Me.Shape5.Left = 0.3125!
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
        Me.Shape8.Left = 6.4375!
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
        Me.Shape11.Left = 6.4375!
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
        Me.Shape12.Left = 6.3125!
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
        Me.Shape13.Left = 6.4375!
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
        Me.Shape1.Left = 0.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.75!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Width = 5.375!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.875!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 10pt; text-align: left; ddo-char-set: 1"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.5!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 2.0625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 6.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.9375!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.9375!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.6875!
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
        Me.Label11.Left = 3.4375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label11.Text = "Sales"
        Me.Label11.Top = 0.5!
        Me.Label11.Width = 0.625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label13.Text = "Qty"
        Me.Label13.Top = 0.5!
        Me.Label13.Width = 0.625!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.0625!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label15.Text = "Tax"
        Me.Label15.Top = 0.3125!
        Me.Label15.Width = 0.8125!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.1875!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label17.Text = "Collected"
        Me.Label17.Top = 0.5!
        Me.Label17.Width = 0.6875!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 5.0!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label24.Text = "Exempt"
        Me.Label24.Top = 0.5!
        Me.Label24.Width = 0.6875!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 3.25!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label26.Text = "Gross"
        Me.Label26.Top = 0.3125!
        Me.Label26.Width = 0.8125!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 5.8125!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label35.Text = "Commissionable"
        Me.Label35.Top = 0.5!
        Me.Label35.Width = 1.0625!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.1875!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 3.25!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "text-align: right; white-space: nowrap"
        Me.lblSales.Text = "Sales"
        Me.lblSales.Top = 0.0!
        Me.lblSales.Width = 0.7916667!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.75!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.5!
        '
        'lblTaxCollected
        '
        Me.lblTaxCollected.Height = 0.2!
        Me.lblTaxCollected.HyperLink = Nothing
        Me.lblTaxCollected.Left = 4.0625!
        Me.lblTaxCollected.Name = "lblTaxCollected"
        Me.lblTaxCollected.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxCollected.Text = "C. Sales"
        Me.lblTaxCollected.Top = 0.0!
        Me.lblTaxCollected.Width = 0.8125!
        '
        'lblExemptSales
        '
        Me.lblExemptSales.Height = 0.2!
        Me.lblExemptSales.HyperLink = Nothing
        Me.lblExemptSales.Left = 4.875!
        Me.lblExemptSales.Name = "lblExemptSales"
        Me.lblExemptSales.Style = "text-align: right; white-space: nowrap"
        Me.lblExemptSales.Text = "C. Sales"
        Me.lblExemptSales.Top = 0.0!
        Me.lblExemptSales.Width = 0.8125!
        '
        'lblCommissionable
        '
        Me.lblCommissionable.Height = 0.2!
        Me.lblCommissionable.HyperLink = Nothing
        Me.lblCommissionable.Left = 6.1875!
        Me.lblCommissionable.Name = "lblCommissionable"
        Me.lblCommissionable.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionable.Text = "Tax"
        Me.lblCommissionable.Top = 0.0!
        Me.lblCommissionable.Width = 0.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.4375!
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
        Me.Line1.Width = 6.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.5!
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
        'Shape15
        '
        Me.Shape15.Height = 1.3125!
        Me.Shape15.Left = 3.1875!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape15.Top = 0.5!
        Me.Shape15.Width = 3.625!
        '
        'lblBorder
        '
        Me.lblBorder.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblBorder.Height = 0.2!
        Me.lblBorder.HyperLink = Nothing
        Me.lblBorder.Left = 0.0625!
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Style = "text-align: right; white-space: nowrap"
        Me.lblBorder.Text = ""
        Me.lblBorder.Top = 0.0625!
        Me.lblBorder.Width = 2.875!
        '
        'lbl1
        '
        Me.lbl1.Height = 0.2!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 3.9375!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "text-align: right; white-space: nowrap"
        Me.lbl1.Text = "Gross Sales:"
        Me.lbl1.Top = 0.5625!
        Me.lbl1.Width = 1.625!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 3.9375!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right; white-space: nowrap"
        Me.Label19.Text = "Exempt Sales"
        Me.Label19.Top = 0.75!
        Me.Label19.Width = 1.625!
        '
        'lblCommissonLabel
        '
        Me.lblCommissonLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCommissonLabel.Height = 0.2!
        Me.lblCommissonLabel.HyperLink = Nothing
        Me.lblCommissonLabel.Left = 3.4375!
        Me.lblCommissonLabel.Name = "lblCommissonLabel"
        Me.lblCommissonLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblCommissonLabel.Text = "X% Commission"
        Me.lblCommissonLabel.Top = 1.5!
        Me.lblCommissonLabel.Width = 2.0625!
        '
        'lblFooterGrossSales
        '
        Me.lblFooterGrossSales.Height = 0.2!
        Me.lblFooterGrossSales.HyperLink = Nothing
        Me.lblFooterGrossSales.Left = 5.625!
        Me.lblFooterGrossSales.Name = "lblFooterGrossSales"
        Me.lblFooterGrossSales.Style = "text-align: right; white-space: nowrap"
        Me.lblFooterGrossSales.Text = "Total Sales:"
        Me.lblFooterGrossSales.Top = 0.5625!
        Me.lblFooterGrossSales.Width = 1.125!
        '
        'lblFooterExempt
        '
        Me.lblFooterExempt.Height = 0.2!
        Me.lblFooterExempt.HyperLink = Nothing
        Me.lblFooterExempt.Left = 5.625!
        Me.lblFooterExempt.Name = "lblFooterExempt"
        Me.lblFooterExempt.Style = "text-align: right; white-space: nowrap"
        Me.lblFooterExempt.Text = "Total Sales:"
        Me.lblFooterExempt.Top = 0.75!
        Me.lblFooterExempt.Width = 1.125!
        '
        'lblTTLSales
        '
        Me.lblTTLSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLSales.Height = 0.2!
        Me.lblTTLSales.HyperLink = Nothing
        Me.lblTTLSales.Left = 2.916667!
        Me.lblTTLSales.Name = "lblTTLSales"
        Me.lblTTLSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLSales.Text = "Sales"
        Me.lblTTLSales.Top = 0.0625!
        Me.lblTTLSales.Width = 1.125!
        '
        'lblTTLTax
        '
        Me.lblTTLTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax.Height = 0.2!
        Me.lblTTLTax.HyperLink = Nothing
        Me.lblTTLTax.Left = 4.0!
        Me.lblTTLTax.Name = "lblTTLTax"
        Me.lblTTLTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax.Text = "Sales"
        Me.lblTTLTax.Top = 0.0625!
        Me.lblTTLTax.Width = 0.875!
        '
        'lblTTLExemptSales
        '
        Me.lblTTLExemptSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLExemptSales.Height = 0.2!
        Me.lblTTLExemptSales.HyperLink = Nothing
        Me.lblTTLExemptSales.Left = 4.875!
        Me.lblTTLExemptSales.Name = "lblTTLExemptSales"
        Me.lblTTLExemptSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLExemptSales.Text = "Sales"
        Me.lblTTLExemptSales.Top = 0.0625!
        Me.lblTTLExemptSales.Width = 0.8125!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 3.9375!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "text-align: right; white-space: nowrap"
        Me.Label27.Text = "Collected Sales Tax"
        Me.Label27.Top = 0.9375!
        Me.Label27.Width = 1.625!
        '
        'lblFooterSalesTax
        '
        Me.lblFooterSalesTax.Height = 0.2!
        Me.lblFooterSalesTax.HyperLink = Nothing
        Me.lblFooterSalesTax.Left = 5.5625!
        Me.lblFooterSalesTax.Name = "lblFooterSalesTax"
        Me.lblFooterSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblFooterSalesTax.Text = "Total Sales:"
        Me.lblFooterSalesTax.Top = 0.9375!
        Me.lblFooterSalesTax.Width = 1.1875!
        '
        'lblTTLCommissionable
        '
        Me.lblTTLCommissionable.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLCommissionable.Height = 0.2!
        Me.lblTTLCommissionable.HyperLink = Nothing
        Me.lblTTLCommissionable.Left = 5.625!
        Me.lblTTLCommissionable.Name = "lblTTLCommissionable"
        Me.lblTTLCommissionable.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLCommissionable.Text = "Sales"
        Me.lblTTLCommissionable.Top = 0.0625!
        Me.lblTTLCommissionable.Width = 1.25!
        '
        'lblFooterCommissionLabel
        '
        Me.lblFooterCommissionLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblFooterCommissionLabel.Height = 0.2!
        Me.lblFooterCommissionLabel.HyperLink = Nothing
        Me.lblFooterCommissionLabel.Left = 3.4375!
        Me.lblFooterCommissionLabel.Name = "lblFooterCommissionLabel"
        Me.lblFooterCommissionLabel.Style = "text-align: right; white-space: nowrap"
        Me.lblFooterCommissionLabel.Text = "Commissionable Sales:"
        Me.lblFooterCommissionLabel.Top = 1.125!
        Me.lblFooterCommissionLabel.Width = 2.125!
        '
        'lblFooterCommissionableSales
        '
        Me.lblFooterCommissionableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblFooterCommissionableSales.Height = 0.2!
        Me.lblFooterCommissionableSales.HyperLink = Nothing
        Me.lblFooterCommissionableSales.Left = 5.5625!
        Me.lblFooterCommissionableSales.Name = "lblFooterCommissionableSales"
        Me.lblFooterCommissionableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblFooterCommissionableSales.Text = "Total Sales:"
        Me.lblFooterCommissionableSales.Top = 1.125!
        Me.lblFooterCommissionableSales.Width = 1.1875!
        '
        'lblFooterCommissionTotal
        '
        Me.lblFooterCommissionTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblFooterCommissionTotal.Height = 0.2!
        Me.lblFooterCommissionTotal.HyperLink = Nothing
        Me.lblFooterCommissionTotal.Left = 5.5!
        Me.lblFooterCommissionTotal.Name = "lblFooterCommissionTotal"
        Me.lblFooterCommissionTotal.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblFooterCommissionTotal.Text = "$XXX.XX"
        Me.lblFooterCommissionTotal.Top = 1.5!
        Me.lblFooterCommissionTotal.Width = 1.25!
        '
        'lblRoundingAdjustment
        '
        Me.lblRoundingAdjustment.Height = 0.2!
        Me.lblRoundingAdjustment.HyperLink = Nothing
        Me.lblRoundingAdjustment.Left = 3.4375!
        Me.lblRoundingAdjustment.Name = "lblRoundingAdjustment"
        Me.lblRoundingAdjustment.Style = "font-family: Arial Narrow; font-size: 9.75pt; font-style: italic; text-align: righ" &
    "t; white-space: nowrap"
        Me.lblRoundingAdjustment.Text = "* Rounding adjustment applied due to previous credits"
        Me.lblRoundingAdjustment.Top = 1.875!
        Me.lblRoundingAdjustment.Width = 3.375!
        '
        'rptCommissionTransferDetails
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.75!
        Me.PageSettings.Margins.Right = 0.75!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.96875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissonLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCommissionable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterCommissionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterCommissionableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterCommissionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRoundingAdjustment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The page footer is formatted after the page header. While page 1 is being laid out,
        ' _iPageNumber is still 0, and PageHeader_Format relies on that.
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        ' The total is not written here. txtPageCount sits just right of lblPage and is a
        ' PageCount summary field, so together they read "Page n of m".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' This replaces the placeholder date from the designer with the date the footer is
        ' formatted.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub


    ''' <summary>
    ''' ReportStart runs before any section is formatted, so everything the header, detail and
    ''' footer handlers depend on is prepared here.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        Dim pricelist As New PriceListList
        ' The tax columns are shown if any price list used by these invoice details is taxable.
        ' InvoiceDetails must therefore be set before the report runs.
        pricelist.DBFind(True, PriceListList.DBFindEnum.ByIDList, InvoiceDetails.BuildUniqueIDList(InvoiceDetailList.BuildListTypeEnum.PriceListID), True)
        ' A single taxable price list is enough to turn the tax columns on. With no price lists
        ' found, _ShowTax stays at its current value.
        For Each p In pricelist
            _ShowTax = _ShowTax OrElse p.IsTaxable
        Next p

        ' Only the two column headings are toggled here. Detail_Format hides the row's tax value,
        ' and ReportFooter_Format hides the tax total and the footer tax lines.
        Label15.Visible = _ShowTax
        Label17.Visible = _ShowTax

        ' This resets page numbering, so a re-run starts at page 1 again.
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        If _Products IsNot Nothing Then
            ' Recreating the enumerator rewinds it, so a second run of the same instance starts
            ' again from the first product.
            _ProductEnumerator = _Products.GetLockedEnumerator
        End If
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)


    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' The title is copied on every page, so a Title changed between runs is picked up.
        lblTitlePerPage.Text = _sTitle
        ' The first page header is always shown. Later pages follow the user's report
        ' header/footer option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")

        End If

        ' From page 2 onward, the per-page title is shown, since only page 1 carries the report
        ' header.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The report header appears only on page 1. It carries the large title, and PageHeader_Format
    ''' reuses the same text on later pages.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' SubTitle must be set before running. An empty string hides the subtitle line.
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Each call renders one product row. The locals start at zero on every call, so only the
    ''' class-level totals carry values from row to row.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        Dim iGrossSales As Integer
        Dim iQty As Integer
        Dim iSales As Integer
        Dim iTaxCollected As Integer
        Dim iCommisionExemptSales As Integer
        Dim iNetSales As Integer
        Dim iTotalQty As Integer
        ' And evaluates both sides, so InvoiceDetails.Count is read even when _Product is Nothing.
        ' This is why InvoiceDetails must already be assigned when the data ends.
        If Not _Product Is Nothing And InvoiceDetails.Count > 0 Then


            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            ' The filter restricts the totals to this product's lines. The locals passed in the
            ' output positions are the ones read back below, and the literal positions take no
            ' result.
            InvoiceDetails.GetTotals("ProductID = " & _Product.ProductID,
                                           0,
                                           iNetSales,
                                           iTaxCollected,
                                           iGrossSales,
                                           iQty,
                                           True,
                                           False,
                                           False,
                                           0,
                                           0,
                                           False,
                                           True,
                                           0,
                                           0,
                                           0,
                                           iCommisionExemptSales)

            ' A product with zero quantity is hidden and left out of every total, even if it has
            ' sales amounts.
            If iQty = 0 Then
                Detail.Visible = False
            Else
                Detail.Visible = True
                iTotalQty += iQty
                ' The Sales column shows the gross amount, with tax and exempt amounts still
                ' included. They are subtracted only in the commissionable figure.
                iSales = iGrossSales

                lblQty.Text = iQty
                lblSales.Text = MoneyFormatShort(iSales)
                lblTaxCollected.Text = MoneyFormatShort(iTaxCollected)
                lblExemptSales.Text = MoneyFormatShort(iCommisionExemptSales)
                ' Commissionable is gross minus tax minus exempt. For example, 10000 - 700 - 1300
                ' = 8000.
                lblCommissionable.Text = MoneyFormatShort(iSales - iTaxCollected - iCommisionExemptSales)

                ' The row's tax value is hidden when no price list is taxable, but it still goes
                ' into the totals below.
                lblTaxCollected.Visible = _ShowTax

                ' These running totals feed ReportFooter_Format. Rows hidden for zero quantity are
                ' never added.
                _TotalSales += iSales
                _TotalCommissionExempt += iCommisionExemptSales
                _TotalTaxCollectedSeparately += iTaxCollected
            End If

        Else
            ' This branch is reached when FetchData has cleared _Product or InvoiceDetails is
            ' empty. The row is then suppressed rather than printed with placeholder text.
            Detail.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' Each MoveNext that succeeds yields one more Detail_Format call for the product it lands on.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) _
        Handles MyBase.FetchData

        ' Returning EOF ends the detail rows. Clearing _Product makes any further Detail format
        ' hide itself.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs once after the last detail row, turning the running totals into the footer summary and
    ''' the final commission line.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTTLSales.Text = MoneyFormatShort(_TotalSales)
        ' When tax is hidden, the total prints as an empty string, not as zero.
        lblTTLTax.Text = If(_ShowTax, MoneyFormatShort(_TotalTaxCollectedSeparately), String.Empty)
        lblTTLExemptSales.Text = MoneyFormatShort(_TotalCommissionExempt)
        ' Tax is subtracted here even when the tax column is hidden. The hidden total then just
        ' prints blank.
        lblTTLCommissionable.Text = MoneyFormatShort(_TotalSales - _TotalTaxCollectedSeparately - _TotalCommissionExempt)

        ' The boxed summary repeats the column totals as a calculation: gross, minus tax, minus
        ' exempt, equals commissionable.
        lblFooterGrossSales.Text = MoneyFormatShort(_TotalSales)
        ' Tax and exempt amounts are negated so they read as deductions from gross sales.
        lblFooterSalesTax.Text = MoneyFormatShort(_TotalTaxCollectedSeparately * -1)
        lblFooterExempt.Text = MoneyFormatShort(_TotalCommissionExempt * -1)
        lblFooterCommissionableSales.Text = MoneyFormatShort(_TotalSales - _TotalTaxCollectedSeparately - _TotalCommissionExempt)

        ' The printed percentage is the stored rate divided by CommissionRateMultiplier, times
        ' 100.
        lblCommissonLabel.Text = (CommissionPercent / CustomerDetail.CommissionRateMultiplier) * 100 & " % Commission:"

        Label27.Visible = _ShowTax
        lblFooterSalesTax.Visible = _ShowTax

        ' Get Rounding Adjustment here:
        Dim iTotalCommission As Long
        ' The adjustment starts at zero, so for non-credit invoices, missing transfers and exact
        ' matches the printed total is just iTotalCommission.
        Dim iRoundingAdjustment As Integer = 0

        ' The commission comes from the invoice details as a whole, not from the per-row totals
        ' summed in Detail_Format.
        InvoiceDetails.GetTotals("", 0, 0, 0, 0, 0, False, False, False, 0, iTotalCommission, False, False, 0, 0, 0, 0)
        ' Only credit invoices are compared with a transfer transaction, so other invoices hide
        ' the rounding note.
        If Invoice.IsCredit = False Then
            lblRoundingAdjustment.Visible = False
        Else

            If _TransferTransaction IsNot Nothing Then
                ' The rounding line only appears for credit invoices that have a transfer
                ' transaction. WriteAmount is negated before it is compared with the summed
                ' commission. For example, a WriteAmount of -1234 against a commission of 1230
                ' gives an adjustment of 4, and the printed total is 1234.
                If _TransferTransaction.WriteAmount * -1 <> iTotalCommission Then
                    ' The adjustment is the transfer amount minus the computed commission. For
                    ' example, a WriteAmount of -500 against a commission of 503 gives -3, so the
                    ' total prints 500.
                    iRoundingAdjustment = _TransferTransaction.WriteAmount * -1 - iTotalCommission
                    lblRoundingAdjustment.Visible = True
                    lblRoundingAdjustment.Text = modGeneral.MoneyFormatShort(iRoundingAdjustment) + " rounding adjustment applied due to previous credits"
                Else
                    lblRoundingAdjustment.Visible = False
                End If
            Else
                lblRoundingAdjustment.Visible = False
            End If
        End If
        ' When an adjustment applies, the printed total always equals the negated transfer amount.
        lblFooterCommissionTotal.Text = MoneyFormatShort(iTotalCommission + iRoundingAdjustment)


        ' Clean up 
        _TotalSales = 0
        _TotalCommissionExempt = 0
        _TotalTaxCollectedSeparately = 0
    End Sub

End Class
