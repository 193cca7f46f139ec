' Prints one or more customer invoices as an unbound section report. Each invoice forms one group
' holding its product lines, totals, order notes and remit-to address. The caller assigns
' Invoices, which loads their detail and starts an invoice enumerator, and Products, which creates
' the product enumerator, before the report runs. ReportStart then bulk-loads the customers,
' contacts, customer details, price lists and product prices that those invoices need. FetchData
' drives the rows: it walks the current invoice's products, and when they run out it writes that
' invoice's totals, loads the next invoice and changes the InvoiceHeader field to break the group.
' GroupHeader1 fills the header, Detail prices one product and adds it to the running sums, and
' GroupFooter1 prints notes and the remit address for the finished invoice held in
' _PreviousInvoice.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Text
Imports System.Text.RegularExpressions 'Used for replacing double line breaks with a single line break
Imports libLockdown
Imports libLockdown.Globals

Public Class rptINVCustomerProductInvoice
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' The invoice now being printed. FetchData sets it when the invoice enumerator advances, and
    ''' the header and detail handlers read it. It is Nothing until the first fetch.
    ''' </summary>
    Private _Invoice As Transaction
    Private _Invoices As New TransactionList
    ''' <summary>
    ''' The invoice whose group footer is being formatted. FetchData moves _Invoice here before
    ''' advancing, because the footer formats after the advance.
    ''' </summary>
    Private _PreviousInvoice As Transaction
    ''' <summary>
    ''' Created by the Invoices setter and advanced only in FetchData, once per invoice.
    ''' </summary>
    Private _InvoiceEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Holds only the current invoice's detail rows. FetchData clears and reloads it per invoice,
    ''' and Detail_Format filters it to one product at a time.
    ''' </summary>
    Private _InventoryDetails As New InventoryDetailList
    ''' <summary>
    ''' Set by GroupHeader1_Format and Detail_Format. It keeps its previous invoice's value when the
    ''' current invoice's customer is not found in _Customers.
    ''' </summary>
    Private _CustomerDetail As CustomerDetail
    ''' <summary>
    ''' This list and the four below are loaded once in ReportStart for all invoices together, then
    ''' searched by ID for each invoice.
    ''' </summary>
    Private _Customers As New FinancialEntityList
    Private _CustomerDetails As New CustomerDetailList
    Private _CustomerContacts As New ContactList
    Private _PriceLists As New PriceListList
    Private _ProductPrices As New ProductPriceList
    ''' <summary>
    ''' Running sums for the current invoice. Detail_Format adds each line to them. FetchData prints
    ''' them and resets them to zero when the invoice's products run out.
    ''' </summary>
    Private _TotalPrice As Double
    Private _TotalTax As Double
    ''' <summary>
    ''' Products of the current invoice only. FetchData reloads it from the product IDs in
    ''' _InventoryDetails each time a new invoice starts.
    ''' </summary>
    Private _Products As New ProductList
    ''' <summary>
    ''' Product of the current detail row. It is Nothing when an invoice has no products or the data
    ''' has ended, and Detail_Format then skips the line values.
    ''' </summary>
    Private _Product As Product
    ''' <summary>
    ''' FetchData calls MoveNext on this before anything else, so the Products setter must have
    ''' created it first.
    ''' </summary>
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    ''' <summary>
    ''' When True, unit prices on detail lines are divided by the product's PiecesSold, unless the
    ''' price is zero.
    ''' </summary>
    Public Property PiecePricing As Boolean
    ''' <summary>
    ''' GroupFooter1 uses it to find the customer detail that controls note filtering and the remit
    ''' contact. GroupHeader1 falls back to it when an invoice's customer is not loaded.
    ''' </summary>
    Public Property Customer As FinancialEntity
    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal value As ProductList)
            ' The assigned value is not stored. The setter sorts the report's own list by
            ' OrderCode and takes a locked enumerator of it, which is what FetchData advances on
            ' its very first call.
            _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
            _ProductEnumerator = _Products.GetLockedEnumerator
            ' The filter is removed once the enumerator exists, so later filters on _Products
            ' start from the unfiltered list.
            _Products.DeactivateFilter()
        End Set
    End Property

    Public Property Invoices() As TransactionList
        Get
            Return _Invoices
        End Get
        Set(ByVal value As TransactionList)
            ' Loading detail here means the invoices must be assigned before the report runs. The
            ' enumerator starts before the first invoice.
            _Invoices = value
            _Invoices.LoadDetailList()
            ' Goes through the Invoices getter, which now returns the list just assigned.
            _InvoiceEnumerator = Invoices.GetEnumerator()
        End Set
    End Property
    ''' <summary>
    ''' Counts formatted page footers. This serves as the page number because each page formats its
    ''' footer once.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Keeps the document name, and so the default export or print name, equal to the
            ' title.
            Me.Document.Name = value
        End Set
    End Property
    Public Property SubTitle As String

    Public Sub New()
        InitializeComponent()
    End Sub


    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Breaks on the InvoiceHeader field, so a new header is printed each time FetchData stores a
    ''' different transaction ID there.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' Keyed on ProductHeader and repeated on each page. The column titles therefore reappear when
    ''' one invoice's lines run onto another page.
    ''' </summary>
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' One row per fetched product. The height stays at 0.1875 inch because CanGrow is False, so
    ''' long text is clipped.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Zero height and hidden, and its Format handler hides it again. It adds nothing to the page.
    ''' </summary>
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' KeepTogether keeps the notes, totals and remit block on one page. NewPage.After starts each
    ''' following invoice on a fresh page.
    ''' </summary>
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Shape24 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblReceivingCompany As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Hidden in design. GroupHeader1_Format shows it for voided invoices only.
    ''' </summary>
    Private lblIsVoided As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Empty in design. GroupHeader1_Format loads the image once at run time.
    ''' </summary>
    Private picInvoiceLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private Shape26 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitPiecesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesUnitHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Hidden in design. GroupHeader1_Format shows it, together with lblTaxHDR, when the customer
    ''' detail asks for a tax column.
    ''' </summary>
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitPieces As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesUnit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblRemitAddress As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape25 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape23 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblRemitLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' This label, lblTaxAmount and lblTotalAmount are written by FetchData when an invoice's
    ''' products run out, before its footer formats.
    ''' </summary>
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblPayTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' CanShrink lets the box close up when notes are short. The multi-line design text is replaced
    ''' or hidden for every invoice.
    ''' </summary>
    Private txtOrderNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A PageCount summary. It prints the total page count after the "Page n of " text that lblPage
    ''' receives.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerProductInvoice))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitPieces = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape24 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblReceivingCompany = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIsVoided = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.picInvoiceLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblRemitAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape25 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape23 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblRemitLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblPayTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtOrderNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape26 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitPiecesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnitHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceivingCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIsVoided, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitPiecesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnitHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTax, Me.lblCode, Me.Label23, Me.Label18, Me.Label17, Me.Label16, Me.lblProduct, Me.lblQty, Me.lblPrice, Me.lblExtendedPrice, Me.lblUnitPieces, Me.lblSalesUnit, Me.Line16, Me.Line17})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'lblTax
        '
        Me.lblTax.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 5.9375!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTax.Text = "Tax"
        Me.lblTax.Top = 0.0!
        Me.lblTax.Visible = False
        Me.lblTax.Width = 0.4375!
        '
        'lblCode
        '
        Me.lblCode.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.1875!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: right; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 7.5!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label23.Text = "Tax:"
        Me.Label23.Top = 5.125!
        Me.Label23.Width = 1.0625!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 7.5!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "Amount"
        Me.Label18.Top = 2.5!
        Me.Label18.Width = 0.875!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 7.25!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right"
        Me.Label17.Text = "Amount"
        Me.Label17.Top = 2.25!
        Me.Label17.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 7.0!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Amount"
        Me.Label16.Top = 1.5!
        Me.Label16.Width = 0.875!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.75!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 4.3125!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.375!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.2!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 4.6875!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblPrice.Text = "Res. Price"
        Me.lblPrice.Top = 0.0!
        Me.lblPrice.Width = 0.625!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.2!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 5.3125!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblExtendedPrice.Text = "lblSubTTL"
        Me.lblExtendedPrice.Top = 0.0!
        Me.lblExtendedPrice.Width = 0.625!
        '
        'lblUnitPieces
        '
        Me.lblUnitPieces.Height = 0.2!
        Me.lblUnitPieces.HyperLink = Nothing
        Me.lblUnitPieces.Left = 3.8125!
        Me.lblUnitPieces.Name = "lblUnitPieces"
        Me.lblUnitPieces.Style = "text-align: right"
        Me.lblUnitPieces.Text = "Pieces"
        Me.lblUnitPieces.Top = 0.0!
        Me.lblUnitPieces.Width = 0.5!
        '
        'lblSalesUnit
        '
        Me.lblSalesUnit.Height = 0.2!
        Me.lblSalesUnit.HyperLink = Nothing
        Me.lblSalesUnit.Left = 3.375!
        Me.lblSalesUnit.Name = "lblSalesUnit"
        Me.lblSalesUnit.Style = "text-align: center"
        Me.lblSalesUnit.Text = "Unit"
        Me.lblSalesUnit.Top = 0.0!
        Me.lblSalesUnit.Width = 0.4375!
        '
        'Line16
        '
        Me.Line16.Height = 0.1875!
        Me.Line16.Left = 6.375!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 6.375!
        Me.Line16.X2 = 6.375!
        Me.Line16.Y1 = 0.0!
        Me.Line16.Y2 = 0.1875!
        '
        'Line17
        '
        Me.Line17.Height = 0.1875!
        Me.Line17.Left = 0.0625!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 0.0625!
        Me.Line17.X2 = 0.0625!
        Me.Line17.Y1 = 0.0!
        Me.Line17.Y2 = 0.1875!
        '
        'ReportHeader
        '
        Me.ReportHeader.CanGrow = False
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2})
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.8125!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 1.8125!
        Me.Line2.Y2 = 1.8125!
        '
        'ReportFooter
        '
        Me.ReportFooter.CanGrow = False
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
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
        Me.txtPageCount.Text = Nothing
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape24, Me.lblReceivingCompany, Me.lbl27, Me.Shape15, Me.Shape19, Me.Shape18, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Label27, Me.lblSiteInvoice, Me.lblCustomerName, Me.lblUser, Me.lblReference, Me.lblDate, Me.Line3, Me.Label15, Me.Label13, Me.Label12, Me.lblIsVoided, Me.picInvoiceLogo})
        Me.GroupHeader1.DataField = "InvoiceHeader"
        Me.GroupHeader1.Height = 1.7625!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Shape24
        '
        Me.Shape24.Height = 1.25!
        Me.Shape24.Left = 0.0625!
        Me.Shape24.Name = "Shape24"
        Me.Shape24.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape24.Top = 0.5!
        Me.Shape24.Width = 4.8125!
        '
        'lblReceivingCompany
        '
        Me.lblReceivingCompany.Height = 0.3125!
        Me.lblReceivingCompany.HyperLink = Nothing
        Me.lblReceivingCompany.Left = 0.75!
        Me.lblReceivingCompany.Name = "lblReceivingCompany"
        Me.lblReceivingCompany.Style = "font-size: 9.75pt; text-align: center; white-space: nowrap"
        Me.lblReceivingCompany.Text = "No Address Listed"
        Me.lblReceivingCompany.Top = 1.4375!
        Me.lblReceivingCompany.Width = 3.625!
        '
        'lbl27
        '
        Me.lbl27.Height = 0.4375!
        Me.lbl27.HyperLink = Nothing
        Me.lbl27.Left = 0.125!
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Style = "color: Gray; font-size: 24pt; font-weight: bold; text-align: left; vertical-align:" &
    " bottom; ddo-char-set: 0"
        Me.lbl27.Text = "Invoice"
        Me.lbl27.Top = 0.5!
        Me.lbl27.Width = 4.75!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape15.Height = 0.5!
        Me.Shape15.Left = 4.875!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape15.Top = 0.5!
        Me.Shape15.Width = 1.5!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape19.Height = 0.375!
        Me.Shape19.Left = 4.875!
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape19.Top = 1.375!
        Me.Shape19.Width = 1.5!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape18.Height = 0.375!
        Me.Shape18.Left = 4.875!
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape18.Top = 1.0!
        Me.Shape18.Width = 1.5!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 4.9375!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label27.Text = "Due upon receipt"
        Me.Label27.Top = 1.5!
        Me.Label27.Width = 1.375!
        '
        'lblSiteInvoice
        '
        Me.lblSiteInvoice.Height = 0.4375!
        Me.lblSiteInvoice.HyperLink = Nothing
        Me.lblSiteInvoice.Left = 0.0625!
        Me.lblSiteInvoice.Name = "lblSiteInvoice"
        Me.lblSiteInvoice.Style = "background-color: Black; color: White; font-size: 24pt; font-weight: bold; text-a" &
    "lign: center; ddo-char-set: 0"
        Me.lblSiteInvoice.Text = "Invoice"
        Me.lblSiteInvoice.Top = 0.0625!
        Me.lblSiteInvoice.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.3125!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.25!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 15.75pt; text-align: center; vertical-align: middle; white-space: nowr" &
    "ap"
        Me.lblCustomerName.Text = "Customer Name"
        Me.lblCustomerName.Top = 1.125!
        Me.lblCustomerName.Width = 4.6875!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.2!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 5.0625!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; white-space: nowrap"
        Me.lblUser.Text = "Operator, Jail"
        Me.lblUser.Top = 1.5625!
        Me.lblUser.Visible = False
        Me.lblUser.Width = 1.25!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.2!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 5.0625!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "text-align: left; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 1.1875!
        Me.lblReference.Width = 1.25!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.6875!
        Me.lblDate.Width = 0.9375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.75!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 1.75!
        Me.Line3.Y2 = 1.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.9375!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label15.Text = "Sent By:"
        Me.Label15.Top = 1.375!
        Me.Label15.Visible = False
        Me.Label15.Width = 1.0625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.9375!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label13.Text = "Reference:"
        Me.Label13.Top = 1.0!
        Me.Label13.Width = 0.875!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.9375!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label12.Text = "Date:"
        Me.Label12.Top = 0.5!
        Me.Label12.Width = 0.6875!
        '
        'lblIsVoided
        '
        Me.lblIsVoided.Height = 0.4375!
        Me.lblIsVoided.HyperLink = Nothing
        Me.lblIsVoided.Left = 0.125!
        Me.lblIsVoided.Name = "lblIsVoided"
        Me.lblIsVoided.Style = "color: Black; font-size: 24pt; font-weight: bold; text-align: center; vertical-al" &
    "ign: bottom; ddo-char-set: 0"
        Me.lblIsVoided.Text = "VOID"
        Me.lblIsVoided.Top = 0.9375!
        Me.lblIsVoided.Visible = False
        Me.lblIsVoided.Width = 1.0!
        '
        'picInvoiceLogo
        '
        Me.picInvoiceLogo.Height = 0.5625!
        Me.picInvoiceLogo.ImageData = Nothing
        Me.picInvoiceLogo.Left = 3.375!
        Me.picInvoiceLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picInvoiceLogo.Name = "picInvoiceLogo"
        Me.picInvoiceLogo.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.picInvoiceLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picInvoiceLogo.Top = 0.5625!
        Me.picInvoiceLogo.Width = 1.4375!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblRemitAddress, Me.Shape25, Me.Shape23, Me.Shape21, Me.Shape22, Me.lblRemitLabel, Me.Label26, Me.lblSubtotal, Me.lblTaxAmount, Me.Line5, Me.Shape20, Me.lblPayTotalLabel, Me.lblTaxLabel, Me.Label21, Me.lblTotalAmount, Me.Line9, Me.Line11, Me.Line4, Me.Line18, Me.Line19, Me.txtOrderNotes})
        Me.GroupFooter1.Height = 3.65625!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'lblRemitAddress
        '
        Me.lblRemitAddress.Height = 0.875!
        Me.lblRemitAddress.HyperLink = Nothing
        Me.lblRemitAddress.Left = 0.25!
        Me.lblRemitAddress.Name = "lblRemitAddress"
        Me.lblRemitAddress.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitAddress.Text = "Company"
        Me.lblRemitAddress.Top = 2.126!
        Me.lblRemitAddress.Width = 2.3125!
        '
        'Shape25
        '
        Me.Shape25.Height = 1.1875!
        Me.Shape25.Left = 0.0625!
        Me.Shape25.Name = "Shape25"
        Me.Shape25.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape25.Top = 1.8135!
        Me.Shape25.Width = 2.5625!
        '
        'Shape23
        '
        Me.Shape23.Height = 1.1875!
        Me.Shape23.Left = 0.0625!
        Me.Shape23.Name = "Shape23"
        Me.Shape23.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape23.Top = 1.8135!
        Me.Shape23.Width = 4.8125!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape21.Height = 0.625!
        Me.Shape21.Left = 4.875!
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape21.Top = 1.8135!
        Me.Shape21.Width = 1.5!
        '
        'Shape22
        '
        Me.Shape22.Height = 0.5625!
        Me.Shape22.Left = 4.875!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape22.Top = 2.4385!
        Me.Shape22.Width = 1.5!
        '
        'lblRemitLabel
        '
        Me.lblRemitLabel.Height = 0.2!
        Me.lblRemitLabel.HyperLink = Nothing
        Me.lblRemitLabel.Left = 0.125!
        Me.lblRemitLabel.Name = "lblRemitLabel"
        Me.lblRemitLabel.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitLabel.Text = "Remit Payment To:"
        Me.lblRemitLabel.Top = 1.876!
        Me.lblRemitLabel.Width = 1.6875!
        '
        'Label26
        '
        Me.Label26.Height = 0.3125!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 1.1875!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-family: Times\000020New\000020Roman; font-size: 18pt; font-style: italic; tex" &
    "t-align: center; white-space: nowrap; ddo-char-set: 1"
        Me.Label26.Text = "We appreciate your business!"
        Me.Label26.Top = 3.3135!
        Me.Label26.Width = 4.25!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 5.0625!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.Top = 1.876!
        Me.lblSubtotal.Width = 1.25!
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.Height = 0.2!
        Me.lblTaxAmount.HyperLink = Nothing
        Me.lblTaxAmount.Left = 5.0625!
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblTaxAmount.Text = "TaxAmount"
        Me.lblTaxAmount.Top = 2.126!
        Me.lblTaxAmount.Width = 1.25!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.8135!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 1.8135!
        Me.Line5.Y2 = 1.8135!
        '
        'Shape20
        '
        Me.Shape20.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape20.Height = 0.1875!
        Me.Shape20.Left = 0.0625!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape20.Top = 1.626!
        Me.Shape20.Width = 6.3125!
        '
        'lblPayTotalLabel
        '
        Me.lblPayTotalLabel.Height = 0.3125!
        Me.lblPayTotalLabel.HyperLink = Nothing
        Me.lblPayTotalLabel.Left = 3.0625!
        Me.lblPayTotalLabel.Name = "lblPayTotalLabel"
        Me.lblPayTotalLabel.Style = "font-size: 15.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblPayTotalLabel.Text = "Pay This Total:"
        Me.lblPayTotalLabel.Top = 2.5635!
        Me.lblPayTotalLabel.Width = 1.75!
        '
        'lblTaxLabel
        '
        Me.lblTaxLabel.Height = 0.2!
        Me.lblTaxLabel.HyperLink = Nothing
        Me.lblTaxLabel.Left = 3.75!
        Me.lblTaxLabel.Name = "lblTaxLabel"
        Me.lblTaxLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblTaxLabel.Text = "Tax:"
        Me.lblTaxLabel.Top = 2.126!
        Me.lblTaxLabel.Width = 1.0625!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.75!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.Label21.Text = "Subtotal:"
        Me.Label21.Top = 1.876!
        Me.Label21.Width = 1.0625!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Height = 0.3125!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 15.75pt; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "TotalAmount"
        Me.lblTotalAmount.Top = 2.5635!
        Me.lblTotalAmount.Width = 1.25!
        '
        'Line9
        '
        Me.Line9.Height = 0.1875!
        Me.Line9.Left = 6.375!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.626!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 6.375!
        Me.Line9.X2 = 6.375!
        Me.Line9.Y1 = 1.626!
        Me.Line9.Y2 = 1.8135!
        '
        'Line11
        '
        Me.Line11.Height = 0.1875!
        Me.Line11.Left = 0.0625!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 1.626!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 0.0625!
        Me.Line11.X2 = 0.0625!
        Me.Line11.Y1 = 1.626!
        Me.Line11.Y2 = 1.8135!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.626!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 1.626!
        Me.Line4.Y2 = 1.626!
        '
        'Line18
        '
        Me.Line18.Height = 1.626!
        Me.Line18.Left = 0.0625!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.0!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 0.0625!
        Me.Line18.X2 = 0.0625!
        Me.Line18.Y1 = 1.626!
        Me.Line18.Y2 = 0.0!
        '
        'Line19
        '
        Me.Line19.Height = 1.6885!
        Me.Line19.Left = 6.375!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0.0!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 6.375!
        Me.Line19.X2 = 6.375!
        Me.Line19.Y1 = 1.6885!
        Me.Line19.Y2 = 0.0!
        '
        'txtOrderNotes
        '
        Me.txtOrderNotes.CanShrink = True
        Me.txtOrderNotes.Height = 1.501!
        Me.txtOrderNotes.Left = 0.125!
        Me.txtOrderNotes.Name = "txtOrderNotes"
        Me.txtOrderNotes.Text = "Order Notes: blah" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OrderID: 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Residents: 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total Items: 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Residen" &
    "tCost: 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ResidentTax: 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ResidentTotal 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHoleSalecost 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pprofit 123"
        Me.txtOrderNotes.Top = 0.105!
        Me.txtOrderNotes.Width = 6.1875!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.CanGrow = False
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape26, Me.Label8, Me.Label6, Me.lblTaxHDR, Me.Label28, Me.Label11, Me.Label10, Me.lblUnitPiecesHDR, Me.lblSalesUnitHDR, Me.Line13, Me.Line12})
        Me.GroupHeader2.DataField = "ProductHeader"
        Me.GroupHeader2.Height = 0.1875!
        Me.GroupHeader2.Name = "GroupHeader2"
        Me.GroupHeader2.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'Shape26
        '
        Me.Shape26.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape26.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape26.Height = 0.1875!
        Me.Shape26.Left = 0.0625!
        Me.Shape26.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape26.Name = "Shape26"
        Me.Shape26.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape26.Top = 0.0!
        Me.Shape26.Width = 6.3125!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.0!
        Me.Label8.Width = 2.75!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: right"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.0!
        Me.Label6.Width = 0.5!
        '
        'lblTaxHDR
        '
        Me.lblTaxHDR.Height = 0.2!
        Me.lblTaxHDR.HyperLink = Nothing
        Me.lblTaxHDR.Left = 5.9375!
        Me.lblTaxHDR.Name = "lblTaxHDR"
        Me.lblTaxHDR.Style = "font-weight: bold; text-align: right"
        Me.lblTaxHDR.Text = "Tax"
        Me.lblTaxHDR.Top = 0.0!
        Me.lblTaxHDR.Visible = False
        Me.lblTaxHDR.Width = 0.4375!
        '
        'Label28
        '
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 5.3125!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-weight: bold; text-align: right"
        Me.Label28.Text = "SubTTL"
        Me.Label28.Top = 0.0!
        Me.Label28.Width = 0.625!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 4.6875!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 0.0!
        Me.Label11.Width = 0.625!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.3125!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-weight: bold; text-align: right"
        Me.Label10.Text = "Qty"
        Me.Label10.Top = 0.0!
        Me.Label10.Width = 0.375!
        '
        'lblUnitPiecesHDR
        '
        Me.lblUnitPiecesHDR.Height = 0.2!
        Me.lblUnitPiecesHDR.HyperLink = Nothing
        Me.lblUnitPiecesHDR.Left = 3.8125!
        Me.lblUnitPiecesHDR.Name = "lblUnitPiecesHDR"
        Me.lblUnitPiecesHDR.Style = "font-weight: bold; text-align: right"
        Me.lblUnitPiecesHDR.Text = "Pieces"
        Me.lblUnitPiecesHDR.Top = 0.0!
        Me.lblUnitPiecesHDR.Width = 0.5!
        '
        'lblSalesUnitHDR
        '
        Me.lblSalesUnitHDR.Height = 0.2!
        Me.lblSalesUnitHDR.HyperLink = Nothing
        Me.lblSalesUnitHDR.Left = 3.375!
        Me.lblSalesUnitHDR.Name = "lblSalesUnitHDR"
        Me.lblSalesUnitHDR.Style = "font-weight: bold; text-align: center"
        Me.lblSalesUnitHDR.Text = "Unit"
        Me.lblSalesUnitHDR.Top = 0.0!
        Me.lblSalesUnitHDR.Width = 0.4375!
        '
        'Line13
        '
        Me.Line13.Height = 0.1875!
        Me.Line13.Left = 6.375!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.0!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 6.375!
        Me.Line13.X2 = 6.375!
        Me.Line13.Y1 = 0.0!
        Me.Line13.Y2 = 0.1875!
        '
        'Line12
        '
        Me.Line12.Height = 0.1875!
        Me.Line12.Left = 0.0625!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.0!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 0.0625!
        Me.Line12.X2 = 0.0625!
        Me.Line12.Y1 = 0.0!
        Me.Line12.Y2 = 0.1875!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.ColumnLayout = False
        Me.GroupFooter2.Height = 0.0!
        Me.GroupFooter2.KeepTogether = True
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Me.GroupFooter2.Visible = False
        '
        'rptINVCustomerProductInvoice
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceivingCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIsVoided, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPiecesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnitHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Event Handlers"


    ''' <summary>
    ''' Runs for each page. Incrementing here yields numbers 1, 2, 3 … across the whole run.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ' A shared helper fills the site-name label in the footer.
        ReportFooterSettings(lblSiteName)


        ' The text ends in "of " because txtPageCount, a PageCount summary, prints the total
        ' beside it. Numbers run across the whole report, not per invoice.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the date when the page is formatted, not the invoice date.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
        PageFooter.Visible = True
    End Sub

    ''' <summary>
    ''' Runs before the first FetchData. Invoices must already be assigned, because the customer IDs
    ''' for the loads come from that list.
    ''' </summary>
    Private Sub rptProductInvoices_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Resetting here restarts page numbers if the report is run again.
        _iPageNumber = 0
        ' Shared helpers apply the common section formatting. The header sections themselves stay
        ' hidden at zero height.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Each load is keyed on IDs from the list loaded before it (invoices, then customers, then
        ' details, then price lists, then prices), so the order cannot change.
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _Invoices.BuildPrimaryEntityIDList)
        _CustomerContacts.DBFind(ContactList.DBFindEnum.EntityIDList, _Customers.BuildEntityIDListString)
        _CustomerDetails.DBFind(True, CustomerDetailList.DBFindEnum.ByEntityIDList, _Customers.BuildEntityIDListString)
        ' The price-list IDs come from each customer detail, so a customer without a detail row
        ' contributes no price list.
        _PriceLists.DBFind(True, PriceListList.DBFindEnum.ByIDList, _CustomerDetails.BuildList(CustomerDetailList.BuildListEnum.PriceListID), True)
        _ProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListIDList, _PriceLists.BuildList(PriceListList.BuildListEnum.PriceListID))


    End Sub

    ''' <summary>
    ''' format the group header
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' Runs at each invoice break. FetchData has already pointed _Invoice at the invoice being
        ' started.
        Dim CurrentContact As Contact
        Dim CustomerFE As FinancialEntity
        Dim LogoStream As System.IO.Stream

        ' The VOID overlay is set per invoice, so it does not carry over from one invoice to the
        ' next.
        lblIsVoided.Visible = _Invoice.IsVoided
        ' A readable image at the logo path is loaded directly. If a path is set but not readable
        ' there, the logo comes from the shared document store by priority.
        If picInvoiceLogo.Image IsNot Nothing Then
            ' The logo loaded for the first invoice serves every later one.
        ElseIf GlobalSettings.StationConfig.AllowSharedFolders AndAlso GlobalSettings.UserOptions.InvoiceLogoPath("") <> "" AndAlso IsValidImage(GlobalSettings.UserOptions.InvoiceLogoPath("")) Then
            ' A readable file at the configured path wins, and the shared store is not consulted.
            picInvoiceLogo.Image = System.Drawing.Image.FromFile(GlobalSettings.UserOptions.InvoiceLogoPath(""))
        ElseIf GlobalSettings.StationConfig.AllowSharedFolders AndAlso GlobalSettings.UserOptions.InvoiceLogoPath("") <> "" Then
            LogoStream = SharedDocument.GetDataByNameAndTypeAndPriority(SharedDocument.GenericTemplateFileNames.InvoiceLogoImage, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.InvoiceLogoPathPriority())
            ' The stream is checked before decoding. An unusable one leaves the picture empty, and
            ' the next invoice header tries to load it again.
            If IsValidImage(LogoStream) Then
                picInvoiceLogo.Image = System.Drawing.Image.FromStream(LogoStream)
            End If
        End If
        '   search the contacts for a valid invoice company found, and use that as the "site invoice"
        CustomerFE = _Customers.Find(_Invoice.PrimaryEntityID)
        If CustomerFE IsNot Nothing Then
            ' _CustomerDetail set here is also read by Detail_Format and by FetchData when the
            ' invoice's totals are written.
            _CustomerDetail = _CustomerDetails.Find(CustomerFE.EntityID)
            ' lblTax sits in the Detail section, so the visibility chosen here applies to every
            ' line of this invoice.
            lblTax.Visible = _CustomerDetail.IsTaxColumnOnInvoice
            lblTaxHDR.Visible = _CustomerDetail.IsTaxColumnOnInvoice
            lblSiteInvoice.Text = CustomerFE.Name
            lblCustomerName.Text = CustomerFE.Name
            ' The header shows the invoice's posted date. The fallback branch below shows today's
            ' date instead.
            lblDate.Text = _Invoice.DatePosted.ToShortDateString
            lblReference.Text = _Invoice.CustomerInvoiceReference

            ' If several contacts match the customer, the last one in the list supplies the
            ' address.
            For Each CurrentContact In _CustomerContacts
                If CurrentContact.EntityID = CustomerFE.EntityID Then
                    lblReceivingCompany.Text = CurrentContact.DisplayMultiLineBusAddr(True, False, False)
                End If
            Next
        Else

            ' With no matching customer, the header falls back to the Customer property and the
            ' totals show zero.
            lblSiteInvoice.Text = Customer.DisplayName
            ' This branch reads the Customer property, so that property must be assigned whenever
            ' an invoice's customer may be missing from _Customers.
            lblCustomerName.Text = Customer.DisplayName
            lblDate.Text = Now.ToShortDateString
            ' With Option Strict Off, the number converts to the text "0".
            lblReference.Text = 0
            ' These zeros are placeholders. FetchData overwrites all three totals when this
            ' invoice's products run out, before its footer prints.
            lblTotalAmount.Text = MoneyFormat(0)
            lblTaxAmount.Text = MoneyFormat(0)
            lblSubtotal.Text = MoneyFormat(0)
            ' As above, the last contact matching the fallback customer supplies the address.
            For Each CurrentContact In _CustomerContacts
                If Customer.EntityID = CurrentContact.EntityID Then
                    lblReceivingCompany.Text = CurrentContact.DisplayMultiLineBusAddr(True, False, False)
                End If
            Next
        End If


    End Sub

    Private Sub GroupFooter2_Format(Sender As Object, e As EventArgs) Handles GroupFooter2.Format

        ' Hidden again on every format, so this section never takes space.
        GroupFooter2.Visible = False

    End Sub

    ''' <summary>
    ''' Runs when an invoice group closes. By then FetchData has advanced _Invoice, so everything
    ''' about the finished invoice comes from _PreviousInvoice.
    ''' </summary>
    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        Dim Contact As Contact
        Dim CurrentCustomerDetail As CustomerDetail
        ' The customer is looked up from the Customer property here, not from the invoice's own
        ' customer.
        CurrentCustomerDetail = _CustomerDetails.Find(Customer.EntityID)
        'If the previous invoice has a comment then display it, otherwise hide the comment textbox.
        If _PreviousInvoice.CommentOrig <> "" Then
            Dim commentText As String = "Order Notes: " & _PreviousInvoice.CommentOrig
            ' Without tax remit, lines starting "Resident Total:" or "Resident Tax:" are blanked,
            ' and runs of line breaks are collapsed. For example "A\r\nResident Tax: 1\r\nB"
            ' becomes "A\r\n\r\nB" and then "A\r\nB".
            If CurrentCustomerDetail Is Nothing OrElse Not CurrentCustomerDetail.IsTaxRemit Then
                ' RegexOptions.Multiline makes ^ and $ match at each line. The pattern allows an
                ' optional \r before $ because $ matches just before \n, and this removes the
                ' whole line content for CRLF text.
                commentText = Regex.Replace(Regex.Replace(_PreviousInvoice.CommentOrig, "^\s*Resident (Total|Tax):.*\r?$", "", RegexOptions.Multiline), "(\r?\n){2,}", vbNewLine)
            End If

            txtOrderNotes.Text = commentText
            ' Shown again explicitly because an earlier invoice without notes may have hidden it.
            txtOrderNotes.Visible = True
        Else
            ' Hidden when there are no notes. CanShrink then lets the space close up.
            txtOrderNotes.Visible = False
        End If

        ' If no remit contact is set, or the set one is not among the loaded contacts, the site's
        ' primary contact is used.
        If CurrentCustomerDetail Is Nothing OrElse CurrentCustomerDetail.RemitContactID < 0 Then
            '   The value of -1 is used as the tax remit contact ID to mean the jail is remitting for this customer.
            Contact = GlobalSettings.Site.GetPrimaryContact
        Else
            ' The remit contact is searched only among contacts loaded for the invoiced customers
            ' in ReportStart.
            Contact = _CustomerContacts.Find(CurrentCustomerDetail.RemitContactID)
            If Contact Is Nothing Then
                Contact = GlobalSettings.Site.GetPrimaryContact
            End If
        End If

        ' With no contact at all, the remit block is hidden instead of printing empty text.
        If Contact Is Nothing Then
            ' With no contact, the site name takes the contact name's place, and both remit labels
            ' are hidden.
            lblSiteInvoice.Text = GlobalSettings.Site.Name
            lblRemitLabel.Visible = False
            lblRemitAddress.Visible = False
        Else
            lblSiteInvoice.Text = Contact.DisplayName
            ' The remit block prints the contact's display name on the first line, followed by the
            ' multi-line business address.
            lblRemitAddress.Text = Contact.DisplayName & vbNewLine & Contact.DisplayMultiLineBusAddr(True, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Registers the unbound fields before any FetchData call. FetchData assigns InvoiceHeader, so
    ''' the field must exist by then.
    ''' </summary>
    Private Sub rptINVProductInvoice_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize
        ' These fields are the DataField of the two group headers. A group breaks when its field's
        ' value changes.
        Me.Fields.Add("InvoiceHeader")
        ' GroupHeader2 is keyed on this field. No shown code assigns it a value.
        Me.Fields.Add("ProductHeader")
    End Sub
    ''' <summary>
    ''' Runs once per row that FetchData returns with EOF False. That is once per product of the
    ''' current invoice, or once with no product for an invoice that has none.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' SubTotal, Tax, Qty and the other totals receive the outputs of the totals calls below.
        ' They start at zero for each line.
        Dim SubTotal As Double
        Dim Tax As Double
        Dim Qty As Long
        Dim ResidentTotal As Double
        Dim CustomerFE As FinancialEntity
        Dim TaxExemptTotal As Long
        Dim CurrentPriceList As PriceList
        Dim ProductSubTotal As Double
        Dim TaxAmount1 As Double
        Dim TaxAmount2 As Double
        Dim TaxAmount3 As Double
        Dim Tax3Total As Integer
        Dim Tax2Total As Integer
        Dim Tax1Total As Integer
        Dim Tax4Total As Integer
        Dim TaxAmount4 As Double
        ' True when the customer detail asks for wholesale values on the invoice. That sends the
        ' line to vendor pricing even when a price list exists.
        Dim HasPrice As Boolean = False

        CustomerFE = _Customers.Find(_Invoice.PrimaryEntityID)
        If CustomerFE IsNot Nothing Then
            lblCustomerName.Text = CustomerFE.DisplayName
            _CustomerDetail = _CustomerDetails.Find(CustomerFE.EntityID)
            ' Stays Nothing when the customer is not found. The line is then priced from vendor
            ' prices.
            CurrentPriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, _CustomerDetail.PriceListID)
        Else
            ' With no customer found, both names are blanked for this invoice.
            lblSiteInvoice.Text = ""
            lblCustomerName.Text = ""
        End If

        ' Guards against a missing detail row. It may still hold the previous invoice's customer
        ' detail when this invoice's customer was not found.
        If _CustomerDetail IsNot Nothing Then
            HasPrice = _CustomerDetail.IsWholesaleOnInvoice
        End If

        ' These remit values are set on every detail line, but GroupFooter1 formats later and
        ' replaces them with the customer's remit contact.
        Dim Contact As Contact = GlobalSettings.Site.GetPrimaryContact
        ' With no site primary contact, the remit labels are hidden and stay hidden for later
        ' invoices, because nothing shown here makes them visible again.
        If Contact Is Nothing Then
            lblSiteInvoice.Text = GlobalSettings.Site.Name
            lblRemitLabel.Visible = False
            lblRemitAddress.Visible = False
        Else
            lblSiteInvoice.Text = Contact.DisplayName
            lblRemitAddress.Text = Contact.DisplayName & vbNewLine & Contact.DisplayMultiLineBusAddr(True, False, False)
        End If

        ' Skips all line values and running sums for an invoice with no products.
        If _Product IsNot Nothing Then

            ' With no price list (including when the customer is not found) or with wholesale
            ' shown, the line is priced from vendor prices. Otherwise resident pricing is used.
            If CurrentPriceList Is Nothing OrElse HasPrice = True Then
                ' The filter leaves only this product's rows. Item(0) below is therefore the first
                ' row for this product.
                _InventoryDetails.ActivateFilter("ProductID = " & _Product.ProductID, "", DataViewRowState.CurrentRows)
                _InventoryDetails.GetWholesaleTotals("ProductID = " & _Product.ProductID, SubTotal, Tax, ResidentTotal, Qty, True)
                ' A zero net quantity hides the line, but its SubTotal and Tax are still added to
                ' the running sums below.
                If Qty <> 0 Then
                    Detail.Visible = True
                    ' Item(0) is read only after Qty is nonzero. Piece pricing divides the unit
                    ' price by PiecesSold, for example 12.00 for 24 pieces shows 0.50.
                    If PiecePricing = False Or _InventoryDetails.Item(0).VendorPrice = 0 Then
                        ' Vendor price per sales unit, shown when piece pricing is off or the
                        ' price is zero. The zero check keeps a zero price from being divided.
                        lblPrice.Text = MoneyFormat(_InventoryDetails.Item(0).VendorPrice)
                    Else
                        ' Per-piece vendor price. For example, 12.00 with PiecesSold 24 gives
                        ' 0.50.
                        lblPrice.Text = MoneyFormat(_InventoryDetails.Item(0).VendorPrice / _Product.PiecesSold)
                    End If

                    ' The extended price is the first row's vendor price times the total quantity
                    ' for the product, for example 12.00 × 3 = 36.00.
                    lblExtendedPrice.Text = MoneyFormat(_InventoryDetails.Item(0).VendorPrice * Qty)
                    ' The tax comes from the wholesale totals call, not from a calculation on this
                    ' line.
                    lblTax.Text = MoneyFormat(Tax)
                Else
                    Detail.Visible = False
                End If
            Else
                _InventoryDetails.ActivateFilter("ProductID = " & _Product.ProductID, "", DataViewRowState.CurrentRows)

                ' Taxable price lists take resident totals and tax straight from the details.
                ' Non-taxable ones compute tax per product from the price-list price.
                If CurrentPriceList.IsTaxable = True Then

                    ' Fills SubTotal, Tax, ResidentTotal and Qty for this product's rows.
                    _InventoryDetails.GetResidentTotals("ProductID = " & _Product.ProductID, SubTotal, Tax, ResidentTotal, Qty, True)


                Else
                    ' Cleared before the call so the tax-exempt total from the previous product does
                    ' not carry into this subtotal.
                    TaxExemptTotal = 0

                    ' The price for this product on the customer's price list is used by the
                    ' calculation below.
                    Dim ProductPrice As ProductPrice = _ProductPrices.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList, _Product.ProductID, CurrentPriceList.PriceListID)

                    ' The invoice detail's IsCollect flag and the customer detail are passed in,
                    ' so they can affect the computed tax amounts.
                    _InventoryDetails.GetResidentTotalsPerProductCalculateTax("ProductID = " & _Product.ProductID, ResidentTotal, Qty, Tax1Total, Tax2Total, Tax3Total, Tax4Total, 0, TaxExemptTotal, ProductPrice, _Invoice.Detail.IsCollect, _CustomerDetail, ProductSubTotal, TaxAmount1, TaxAmount2, TaxAmount3, TaxAmount4)
                    ' The line subtotal is the tax-exempt total plus the product subtotal. The line tax is
                    ' the sum of the four tax-related outputs of the call.
                    SubTotal = TaxExemptTotal + ProductSubTotal
                    Tax = TaxAmount1 + TaxAmount2 + TaxAmount3 + TaxAmount4

                End If
                If Qty <> 0 Then
                    Detail.Visible = True
                    If CurrentPriceList.IsTaxable = True Then
                        ' Shows the first row's resident price, or divides it by PiecesSold, in
                        ' the same way as the vendor branch.
                        If PiecePricing = False Or _InventoryDetails.Item(0).ResidentPrice = 0 Then
                            lblPrice.Text = MoneyFormat(_InventoryDetails.Item(0).ResidentPrice)
                        Else
                            lblPrice.Text = MoneyFormat(_InventoryDetails.Item(0).ResidentPrice / _Product.PiecesSold)
                        End If

                    Else
                        If PiecePricing = False OrElse _InventoryDetails.Item(0).ResidentPrice = 0 Then
                            ' The price is derived from the subtotal, for example 30.00 / 3 =
                            ' 10.00, or 2.00 per piece when PiecesSold is 5. The Qty check above
                            ' keeps the divisor nonzero.
                            lblPrice.Text = MoneyFormat(SubTotal / Qty)
                        Else
                            ' Per-piece price from the subtotal. For example, 30.00 / 3 / 5 =
                            ' 2.00.
                            lblPrice.Text = MoneyFormat(SubTotal / Qty / _Product.PiecesSold)
                        End If

                    End If

                    ' In both resident branches, the extended price is the computed subtotal, not
                    ' the unit price times quantity.
                    lblExtendedPrice.Text = MoneyFormat(SubTotal)
                    lblTax.Text = MoneyFormat(Tax)
                Else
                    Detail.Visible = False
                End If
            End If

            ' Converts the product's sales-unit code to its display text.
            lblSalesUnit.Text = ProductUnits.DisplayUnitType(_Product.SalesUnit)
            ' Total pieces equal PiecesSold times quantity, for example 24 × 3 = 72. Option Strict
            ' Off converts the number to text.
            lblUnitPieces.Text = _Product.PiecesSold * Qty
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            ' The quantity converts to text implicitly.
            lblQty.Text = Qty
            ' Running sums for the current invoice are printed and cleared in FetchData when its
            ' products run out.
            _TotalPrice += SubTotal
            _TotalTax += Tax

        End If
        ' The per-product filter is removed so the next product's filter and the next invoice's
        ' load start from the full list.
        _InventoryDetails.DeactivateFilter()

    End Sub
    ''' <summary>
    ''' The engine calls this until EOF is True. Each call that leaves EOF False produces one Detail
    ''' row.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Set only when a new invoice is loaded. It decides whether the group field changes at the
        ' end.
        Dim FoundNewTran As Boolean = False
        Dim bTax As Boolean = False
        Dim bHasPrice As Boolean = False

        ' The product enumerator must exist before the first fetch. On the first call it is
        ' usually empty, so the else branch loads the first invoice.
        If _ProductEnumerator.MoveNext Then
            ' Another product remains on the current invoice. The group field is left unchanged,
            ' so the row joins the same group.
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            ' _CustomerDetail still holds the customer detail of the invoice just finished, which
            ' was set by its header and detail formats.
            If _CustomerDetail IsNot Nothing = True Then
                bTax = _CustomerDetail.IsTaxRemit
                bHasPrice = _CustomerDetail.IsWholesaleOnInvoice
            End If

            ' These totals belong to the invoice just finished. They are written before the sums
            ' are reset and the next invoice is loaded.
            lblSubtotal.Text = MoneyFormat(_TotalPrice)
            ' When the customer is not a tax remitter, tax is left out of the total and its line
            ' is hidden.
            If bTax = True Then
                ' Tax remitters see tax on its own line and included in the total. For example,
                ' 100.00 + 7.00 prints 107.00.
                lblTaxAmount.Text = MoneyFormat(_TotalTax)
                lblTotalAmount.Text = MoneyFormat(_TotalPrice + _TotalTax)

                'Check if we should hide or show the tax amount and label
                If bHasPrice = True Then
                    ' With wholesale shown, the tax line is hidden, but the total above still
                    ' includes the tax.
                    lblTaxAmount.Visible = False
                    lblTaxLabel.Visible = False
                Else
                    lblTaxAmount.Visible = True
                    lblTaxLabel.Visible = True
                End If
            Else
                lblTaxAmount.Visible = False
                lblTaxLabel.Visible = False
                ' For non-remitters the total is the pre-tax sum alone.
                lblTotalAmount.Text = MoneyFormat(_TotalPrice)
            End If
            ' The sign of the pre-tax sum picks the caption, so a net return prints as a credit.
            If _TotalPrice < 0 Then
                lblPayTotalLabel.Text = "Total Credit:"
            Else
                lblPayTotalLabel.Text = "Pay This Total:"
            End If

            ' Cleared after the labels are written, so the next invoice starts its sums from zero.
            _TotalPrice = 0
            _TotalTax = 0
            ' On the first call this loads the first invoice. The previous-invoice values are then
            ' still Nothing.
            If _InvoiceEnumerator.MoveNext Then
                FoundNewTran = True
                ' The footer of the finished invoice is formatted after this advance, so it must
                ' read the comment from _PreviousInvoice; _Invoice already points at the next one.
                _PreviousInvoice = _Invoice
                _Invoice = _InvoiceEnumerator.Current
                Dim BlankInventoryDetail As New InventoryDetail
                ' Emptied first, so the new invoice's rows do not mix with the finished invoice's
                ' rows.
                _InventoryDetails.Clear()

                ' Invoices posted before the upgrade date only have not-collected detail rows.
                ' Later ones try collected rows first and fall back when none exist.
                If _Invoice.DatePosted < GlobalSettings.UserOptions.Version5UpgradeDate Then
                    ' Only the plain by-transaction rows are loaded for invoices posted before
                    ' that date.
                    _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)

                Else

                    _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, _Invoice.TransactionID)

                    ' When no collected rows are found, the plain rows are loaded instead.
                    If _InventoryDetails.Count < 1 Then
                        _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)
                    End If

                End If



                ' The products are exactly those whose IDs appear in this invoice's detail rows.
                _Products.DBFind(True, ProductList.DBFindEnum.ProductIDList, _InventoryDetails.BuildIDList(InventoryDetailList.IDListTypeEnum.ProductID))


                ' Sorting by OrderCode sets the order of the product lines on each invoice.
                _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
                _ProductEnumerator = _Products.GetEnumerator
                ' Takes the first product now, because this call itself returns the new invoice's
                ' first row.
                If _ProductEnumerator.MoveNext Then
                    _Product = _ProductEnumerator.Current
                Else
                    ' With no products, EOF stays False, so Detail still formats once with
                    ' _Product empty and skips the line values.
                    _Product = Nothing
                End If
                ' Even with no products, one more row is returned. This lets the new invoice's
                ' header and footer print.
                eArgs.EOF = False

            Else
                ' Ends the data. The open group then closes, and GroupFooter1 formats for the last
                ' invoice.
                eArgs.EOF = True
                ' Clearing the product stops any further detail values from being set.
                _Product = Nothing
                ' Without this the last invoice's footer would show the comment of the one before
                ' it.
                _PreviousInvoice = _Invoice
            End If
        End If

        ' The group field is changed only when a new invoice starts, so rows for further products
        ' of the same invoice never cause a break.
        If FoundNewTran Then
            ' Changing this value is what breaks GroupHeader1, which prints a new header and
            ' closes the previous invoice with GroupFooter1. At end of data it is left alone and
            ' the final footer comes from the end of the report.
            Me.Fields("InvoiceHeader").Value = _Invoice.TransactionID
        End If


    End Sub
#End Region
End Class
