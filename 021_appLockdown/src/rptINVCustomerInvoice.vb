' Builds a printable customer invoice with ActiveReports, one detail band per transaction in
' Invoices. At each record, FetchData moves _iIndex forward and loads that invoice's inventory
' lines into _Details. Detail_Format then reads the same index and _Details to look up the
' customer, price list and remit contact, and passes each line through ProcessInventoryDetail to
' build sales, wholesale, tax and exempt sums. When the user option includes credits, credited
' lines go into a second set of sums, and DisplayCreditInfo shows the credit-adjusted total and a
' sorted four-column credit summary. The page header and footer handlers share _iPageNumber to
' decide header visibility and to number pages.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports System.Text.RegularExpressions
Imports System.Diagnostics.CodeAnalysis
Imports System.IO

Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.Enums


''' <summary>
''' Prints one invoice per detail band for each Transaction in Invoices. FetchData advances _iIndex
''' and loads that invoice's details, and Detail_Format reads the same index. Invoices must be
''' filled before the report runs.
''' </summary>
Public Class rptINVCustomerInvoice
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Class Variables"

    ''' <summary>
    ''' Contains all the invoices on the report.
    ''' </summary>
    Public Invoices As New TransactionList

    ''' <summary>
    ''' Indexes the list of invoices.
    ''' </summary>
    Private _iIndex As Long = -1

    ''' <summary>
    ''' Collection of all of the Details of the current Invoice.
    ''' </summary>
    Private _Details As New InventoryDetailList

    ''' <summary>
    ''' The customer of all the transaction(s).
    ''' </summary>
    Private _CustomerDetail As CustomerDetail

    ''' <summary>
    ''' Contains a list of Product prices for any given pricelist.
    ''' </summary>
    Private _ProductPrices As New ProductPriceList

    ''' <summary>
    ''' Shows the price of any given product.
    ''' </summary>
    Private _ProductPrice As ProductPrice

    ''' <summary>
    ''' Contains the current inventory detail data on the report.
    ''' </summary>
    Private _InvDetail As InventoryDetail

    ''' <summary>
    ''' Stores the page count for the current report.
    ''' </summary>
    Private _iPageNumber As Long = 0

    ''' <summary>
    ''' Stores the title of the report.
    ''' </summary>
    Private _sTitle As String = ""

#End Region

#Region "Class Properties"

    ''' <summary>
    ''' Gets/sets the report name.
    ''' </summary>
    ''' <remarks>Forces the report's document name so it's more valuable
    ''' when used to name files when attaching to emails and exporting</remarks>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            ' _sTitle is what ReportHeader_Format and PageHeader_Format copy into their title
            ' labels, so Title has to be set before the report runs for the labels to show it.
            _sTitle = Value
            Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented, so it starts as Nothing until a caller assigns it; ReportHeader_Format
    ''' reads its Length.
    ''' </summary>
    Public Property SubTitle() As String

#End Region

    ''' <summary>
    ''' InitializeComponent creates every section and control field used by the Format handlers, so
    ''' it has to run before any of them fire.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
    End Sub


#Region " ActiveReports Designer generated code "
    ''' <summary>
    ''' The sections are declared WithEvents so the Handles clauses on the Format handlers below can
    ''' bind to their events.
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape23 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape24 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lbl27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape25 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblRemitLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemitAddress As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A TextBox rather than a Label; Detail_Format replaces its designer text only when the
    ''' customer detail carries a non-empty InvoiceComment.
    ''' </summary>
    Private lblInvoiceComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditedSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditedTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalResidentCredit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditSummary As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label46 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label47 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label50 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label49 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The four Ref/InvAmount column pairs start hidden with placeholder text; DisplayCreditInfo
    ''' clears them, shows them and appends one credit reference and its amount per line.
    ''' </summary>
    Private lblRefColumn1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvAmountColumn1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRefColumn2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvAmountColumn2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRefColumn3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvAmountColumn3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRefColumn4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvAmountColumn4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditsAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Made visible or hidden on every invoice from the transaction's IsVoided flag.
    ''' </summary>
    Private lblIsVoided As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Detail_Format loads an image only while Image is Nothing, so the first successful load is
    ''' reused on every later invoice band of the run.
    ''' </summary>
    Private picInvoiceLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A PageCount summary, so it prints the report's total pages after the "Page n of " text that
    ''' PageFooter_Format puts in lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerInvoice))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape23 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape24 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPayTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lbl27 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape25 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblRemitLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblRemitAddress = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblInvoiceComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCreditedSales = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCreditedTax = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalResidentCredit = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCreditSummary = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label46 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblRefColumn1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblInvAmountColumn1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblRefColumn2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblInvAmountColumn2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblRefColumn3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblInvAmountColumn3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblRefColumn4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblInvAmountColumn4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCredits = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCreditsAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblIsVoided = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.picInvoiceLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditedSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditedTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalResidentCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRefColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvAmountColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRefColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvAmountColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRefColumn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvAmountColumn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRefColumn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvAmountColumn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditsAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIsVoided, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape19, Me.Shape23, Me.Shape24, Me.Shape22, Me.Shape15, Me.Shape21, Me.Shape18, Me.lblTotalAmount, Me.Label12, Me.lblComment, Me.Label13, Me.Label15, Me.Label21, Me.lblTaxLabel, Me.lblPayTotalLabel, Me.Label23, Me.Label18, Me.Label17, Me.Label16, Me.Shape20, Me.Line4, Me.Line5, Me.Shape14, Me.Line2, Me.Line3, Me.Line6, Me.Line7, Me.lbl27, Me.lblTaxAmount, Me.lblSubtotal, Me.lblDate, Me.lblReference, Me.lblUser, Me.lblCustomerName, Me.Shape25, Me.lblRemitLabel, Me.lblRemitAddress, Me.lblSiteInvoice, Me.lblInvoiceComment, Me.Label27, Me.lblCreditedSales, Me.lblCreditedTax, Me.lblTotalResidentCredit, Me.lblCreditSummary, Me.Label37, Me.Label44, Me.Line8, Me.Label45, Me.Label46, Me.Line9, Me.Label47, Me.Label48, Me.Line14, Me.Label50, Me.Label49, Me.Line12, Me.lblRefColumn1, Me.lblInvAmountColumn1, Me.lblRefColumn2, Me.lblInvAmountColumn2, Me.lblRefColumn3, Me.lblInvAmountColumn3, Me.lblRefColumn4, Me.lblInvAmountColumn4, Me.lblCredits, Me.lblCreditsAmount, Me.lblIsVoided, Me.picInvoiceLogo})
        Me.Detail.Height = 7.665972!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.CanGrow = False
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.46875!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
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
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape19.Height = 0.375!
        Me.Shape19.Left = 4.75!
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape19.Top = 1.25!
        Me.Shape19.Width = 1.6875!
        '
        'Shape23
        '
        Me.Shape23.Height = 1.25!
        Me.Shape23.Left = 0.0625!
        Me.Shape23.Name = "Shape23"
        Me.Shape23.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape23.Top = 5.875!
        Me.Shape23.Width = 4.875!
        '
        'Shape24
        '
        Me.Shape24.Height = 1.125!
        Me.Shape24.Left = 0.0625!
        Me.Shape24.Name = "Shape24"
        Me.Shape24.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape24.Top = 0.5!
        Me.Shape24.Width = 4.6875!
        '
        'Shape22
        '
        Me.Shape22.Height = 0.625!
        Me.Shape22.Left = 4.9375!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape22.Top = 6.5!
        Me.Shape22.Width = 1.5!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape15.Height = 0.375!
        Me.Shape15.Left = 4.75!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape15.Top = 0.5!
        Me.Shape15.Width = 1.6875!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape21.Height = 0.8125!
        Me.Shape21.Left = 4.938!
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape21.Top = 5.875!
        Me.Shape21.Width = 1.5!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape18.Height = 0.375!
        Me.Shape18.Left = 4.75!
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape18.Top = 0.875!
        Me.Shape18.Width = 1.6875!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Height = 0.3125!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 15.75pt; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "TotalAmount"
        Me.lblTotalAmount.Top = 6.75!
        Me.lblTotalAmount.Width = 1.3125!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.8125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label12.Text = "Date:"
        Me.Label12.Top = 0.5!
        Me.Label12.Width = 0.6875!
        '
        'lblComment
        '
        Me.lblComment.Height = 3.75!
        Me.lblComment.HyperLink = Nothing
        Me.lblComment.Left = 0.3125!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "font-size: 12pt"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 1.9375!
        Me.lblComment.Width = 6.0625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.8125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label13.Text = "Reference:"
        Me.Label13.Top = 0.875!
        Me.Label13.Width = 0.875!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.8125!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label15.Text = "Sent By:"
        Me.Label15.Top = 1.25!
        Me.Label15.Visible = False
        Me.Label15.Width = 1.0625!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.8125!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.Label21.Text = "Subtotal:"
        Me.Label21.Top = 5.9375!
        Me.Label21.Width = 1.0625!
        '
        'lblTaxLabel
        '
        Me.lblTaxLabel.Height = 0.2!
        Me.lblTaxLabel.HyperLink = Nothing
        Me.lblTaxLabel.Left = 3.8125!
        Me.lblTaxLabel.Name = "lblTaxLabel"
        Me.lblTaxLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblTaxLabel.Text = "Tax:"
        Me.lblTaxLabel.Top = 6.1875!
        Me.lblTaxLabel.Width = 1.0625!
        '
        'lblPayTotalLabel
        '
        Me.lblPayTotalLabel.Height = 0.3125!
        Me.lblPayTotalLabel.HyperLink = Nothing
        Me.lblPayTotalLabel.Left = 3.125!
        Me.lblPayTotalLabel.Name = "lblPayTotalLabel"
        Me.lblPayTotalLabel.Style = "font-size: 15.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblPayTotalLabel.Text = "Pay This Total:"
        Me.lblPayTotalLabel.Top = 6.75!
        Me.lblPayTotalLabel.Width = 1.75!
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
        'Shape20
        '
        Me.Shape20.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape20.Height = 0.1875!
        Me.Shape20.Left = 0.0625!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape20.Top = 5.6875!
        Me.Shape20.Width = 6.375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 5.6875!
        Me.Line4.Width = 6.375!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.4375!
        Me.Line4.Y1 = 5.6875!
        Me.Line4.Y2 = 5.6875!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 5.875!
        Me.Line5.Width = 6.375!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.4375!
        Me.Line5.Y1 = 5.875!
        Me.Line5.Y2 = 5.875!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape14.Top = 1.625!
        Me.Shape14.Width = 6.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.8125!
        Me.Line2.Width = 6.375!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.4375!
        Me.Line2.Y1 = 1.8125!
        Me.Line2.Y2 = 1.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.625!
        Me.Line3.Width = 6.375!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.4375!
        Me.Line3.Y1 = 1.625!
        Me.Line3.Y2 = 1.625!
        '
        'Line6
        '
        Me.Line6.Height = 4.75!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.125!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 0.0625!
        Me.Line6.Y1 = 1.125!
        Me.Line6.Y2 = 5.875!
        '
        'Line7
        '
        Me.Line7.Height = 4.75!
        Me.Line7.Left = 6.4375!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.125!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 6.4375!
        Me.Line7.X2 = 6.4375!
        Me.Line7.Y1 = 1.125!
        Me.Line7.Y2 = 5.875!
        '
        'lbl27
        '
        Me.lbl27.Height = 0.4375!
        Me.lbl27.HyperLink = Nothing
        Me.lbl27.Left = 0.125!
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Style = "color: Gray; font-size: 24pt; font-weight: bold; text-align: left; ddo-char-set:" & _
            " 0"
        Me.lbl27.Text = "Invoice"
        Me.lbl27.Top = 0.5!
        Me.lbl27.Width = 4.625!
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.Height = 0.2!
        Me.lblTaxAmount.HyperLink = Nothing
        Me.lblTaxAmount.Left = 5.125!
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblTaxAmount.Text = "TaxAmount"
        Me.lblTaxAmount.Top = 6.1875!
        Me.lblTaxAmount.Width = 1.25!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 5.125!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.Top = 5.9375!
        Me.lblSubtotal.Width = 1.25!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 4.8125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.6875!
        Me.lblDate.Width = 0.9375!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.2!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 4.8125!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 9pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 1.0625!
        Me.lblReference.Width = 1.5625!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.2!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 4.8125!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; white-space: nowrap"
        Me.lblUser.Text = "Operator, Jail"
        Me.lblUser.Top = 1.4375!
        Me.lblUser.Visible = False
        Me.lblUser.Width = 1.25!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.3125!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.125!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 15.75pt; text-align: center; white-space: nowrap"
        Me.lblCustomerName.Text = "Customer Name"
        Me.lblCustomerName.Top = 1.25!
        Me.lblCustomerName.Width = 4.5625!
        '
        'Shape25
        '
        Me.Shape25.Height = 1.25!
        Me.Shape25.Left = 0.063!
        Me.Shape25.Name = "Shape25"
        Me.Shape25.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape25.Top = 5.875!
        Me.Shape25.Width = 2.5625!
        '
        'lblRemitLabel
        '
        Me.lblRemitLabel.Height = 0.2!
        Me.lblRemitLabel.HyperLink = Nothing
        Me.lblRemitLabel.Left = 0.125!
        Me.lblRemitLabel.Name = "lblRemitLabel"
        Me.lblRemitLabel.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitLabel.Text = "Remit Payment To:"
        Me.lblRemitLabel.Top = 5.9375!
        Me.lblRemitLabel.Width = 1.6875!
        '
        'lblRemitAddress
        '
        Me.lblRemitAddress.Height = 0.875!
        Me.lblRemitAddress.HyperLink = Nothing
        Me.lblRemitAddress.Left = 0.25!
        Me.lblRemitAddress.Name = "lblRemitAddress"
        Me.lblRemitAddress.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitAddress.Text = "Company"
        Me.lblRemitAddress.Top = 6.1875!
        Me.lblRemitAddress.Width = 2.3125!
        '
        'lblSiteInvoice
        '
        Me.lblSiteInvoice.Height = 0.4375!
        Me.lblSiteInvoice.HyperLink = Nothing
        Me.lblSiteInvoice.Left = 0.0625!
        Me.lblSiteInvoice.Name = "lblSiteInvoice"
        Me.lblSiteInvoice.Style = "background-color: Black; color: White; font-size: 24pt; font-weight: bold; text-" & _
            "align: center; ddo-char-set: 0"
        Me.lblSiteInvoice.Text = "Invoice"
        Me.lblSiteInvoice.Top = 0.0625!
        Me.lblSiteInvoice.Width = 6.375!
        '
        'lblInvoiceComment
        '
        Me.lblInvoiceComment.Height = 0.375!
        Me.lblInvoiceComment.Left = 1.125!
        Me.lblInvoiceComment.Name = "lblInvoiceComment"
        Me.lblInvoiceComment.Style = "font-family: Times New Roman; font-size: 18pt; font-style: italic; text-align: c" & _
            "enter; ddo-char-set: 1"
        Me.lblInvoiceComment.Text = "We appreciate your business!"
        Me.lblInvoiceComment.Top = 7.25!
        Me.lblInvoiceComment.Width = 4.25!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 4.8125!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label27.Text = "Due upon receipt"
        Me.Label27.Top = 1.375!
        Me.Label27.Width = 1.4375!
        '
        'lblCreditedSales
        '
        Me.lblCreditedSales.Height = 0.2!
        Me.lblCreditedSales.HyperLink = Nothing
        Me.lblCreditedSales.Left = 3.75!
        Me.lblCreditedSales.Name = "lblCreditedSales"
        Me.lblCreditedSales.Style = "font-size: 12pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblCreditedSales.Text = "Credited Sales: $999999.99"
        Me.lblCreditedSales.Top = 3.719!
        Me.lblCreditedSales.Visible = False
        Me.lblCreditedSales.Width = 2.625!
        '
        'lblCreditedTax
        '
        Me.lblCreditedTax.Height = 0.2!
        Me.lblCreditedTax.HyperLink = Nothing
        Me.lblCreditedTax.Left = 3.75!
        Me.lblCreditedTax.Name = "lblCreditedTax"
        Me.lblCreditedTax.Style = "font-size: 12pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblCreditedTax.Text = "Credited Tax: $999999.99"
        Me.lblCreditedTax.Top = 3.906!
        Me.lblCreditedTax.Visible = False
        Me.lblCreditedTax.Width = 2.625!
        '
        'lblTotalResidentCredit
        '
        Me.lblTotalResidentCredit.Height = 0.2!
        Me.lblTotalResidentCredit.HyperLink = Nothing
        Me.lblTotalResidentCredit.Left = 3.75!
        Me.lblTotalResidentCredit.Name = "lblTotalResidentCredit"
        Me.lblTotalResidentCredit.Style = "font-size: 12pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblTotalResidentCredit.Text = "Total Resident Credit: $999999.99"
        Me.lblTotalResidentCredit.Top = 4.094!
        Me.lblTotalResidentCredit.Visible = False
        Me.lblTotalResidentCredit.Width = 2.625!
        '
        'lblCreditSummary
        '
        Me.lblCreditSummary.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCreditSummary.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCreditSummary.Height = 0.2249999!
        Me.lblCreditSummary.HyperLink = Nothing
        Me.lblCreditSummary.Left = 0.0625!
        Me.lblCreditSummary.Name = "lblCreditSummary"
        Me.lblCreditSummary.Style = "background-color: WhiteSmoke; font-size: 12pt; text-align: center; vertical-alig" & _
            "n: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblCreditSummary.Text = "Credit Summary"
        Me.lblCreditSummary.Top = 4.3125!
        Me.lblCreditSummary.Visible = False
        Me.lblCreditSummary.Width = 6.368!
        '
        'Label37
        '
        Me.Label37.Height = 0.2624998!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 0.063!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-size: 12pt; text-align: left; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.Label37.Text = "Order#"
        Me.Label37.Top = 4.53!
        Me.Label37.Visible = False
        Me.Label37.Width = 0.562!
        '
        'Label44
        '
        Me.Label44.Height = 0.2624998!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 0.625!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "font-size: 12pt; text-align: right; vertical-align: middle; white-space: nowrap;" & _
            " ddo-char-set: 1"
        Me.Label44.Text = "Total"
        Me.Label44.Top = 4.53!
        Me.Label44.Visible = False
        Me.Label44.Width = 0.9375!
        '
        'Line8
        '
        Me.Line8.Height = 1.1255!
        Me.Line8.Left = 1.625!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 4.5625!
        Me.Line8.Visible = False
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 1.625!
        Me.Line8.X2 = 1.625!
        Me.Line8.Y1 = 4.5625!
        Me.Line8.Y2 = 5.688!
        '
        'Label45
        '
        Me.Label45.Height = 0.2624998!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 1.688!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "font-size: 12pt; text-align: left; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.Label45.Text = "Order#"
        Me.Label45.Top = 4.53!
        Me.Label45.Visible = False
        Me.Label45.Width = 0.562!
        '
        'Label46
        '
        Me.Label46.Height = 0.2625003!
        Me.Label46.HyperLink = Nothing
        Me.Label46.Left = 2.25!
        Me.Label46.Name = "Label46"
        Me.Label46.Style = "font-size: 12pt; text-align: right; vertical-align: middle; white-space: nowrap;" & _
            " ddo-char-set: 1"
        Me.Label46.Text = "Total"
        Me.Label46.Top = 4.53!
        Me.Label46.Visible = False
        Me.Label46.Width = 0.9375!
        '
        'Line9
        '
        Me.Line9.Height = 1.126!
        Me.Line9.Left = 3.25!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 4.5625!
        Me.Line9.Visible = False
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 3.25!
        Me.Line9.X2 = 3.25!
        Me.Line9.Y1 = 4.5625!
        Me.Line9.Y2 = 5.6885!
        '
        'Label47
        '
        Me.Label47.Height = 0.2624998!
        Me.Label47.HyperLink = Nothing
        Me.Label47.Left = 3.313!
        Me.Label47.Name = "Label47"
        Me.Label47.Style = "font-size: 12pt; text-align: left; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.Label47.Text = "Order#"
        Me.Label47.Top = 4.53!
        Me.Label47.Visible = False
        Me.Label47.Width = 0.5619998!
        '
        'Label48
        '
        Me.Label48.Height = 0.263!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 3.875!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = "font-size: 12pt; text-align: right; vertical-align: middle; white-space: nowrap;" & _
            " ddo-char-set: 1"
        Me.Label48.Text = "Total"
        Me.Label48.Top = 4.53!
        Me.Label48.Visible = False
        Me.Label48.Width = 0.938!
        '
        'Line14
        '
        Me.Line14.Height = 1.126!
        Me.Line14.Left = 4.875!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 4.5625!
        Me.Line14.Visible = False
        Me.Line14.Width = 0.0!
        Me.Line14.X1 = 4.875!
        Me.Line14.X2 = 4.875!
        Me.Line14.Y1 = 4.5625!
        Me.Line14.Y2 = 5.6885!
        '
        'Label50
        '
        Me.Label50.Height = 0.262!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 4.938!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = "font-size: 12pt; text-align: left; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.Label50.Text = "Order#"
        Me.Label50.Top = 4.53!
        Me.Label50.Visible = False
        Me.Label50.Width = 0.5619998!
        '
        'Label49
        '
        Me.Label49.Height = 0.263!
        Me.Label49.HyperLink = Nothing
        Me.Label49.Left = 5.5!
        Me.Label49.Name = "Label49"
        Me.Label49.Style = "font-size: 12pt; text-align: right; vertical-align: middle; white-space: nowrap;" & _
            " ddo-char-set: 1"
        Me.Label49.Text = "Total"
        Me.Label49.Top = 4.53!
        Me.Label49.Visible = False
        Me.Label49.Width = 0.938!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 0.063!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 4.8!
        Me.Line12.Visible = False
        Me.Line12.Width = 6.375!
        Me.Line12.X1 = 0.063!
        Me.Line12.X2 = 6.438001!
        Me.Line12.Y1 = 4.8!
        Me.Line12.Y2 = 4.8!
        '
        'lblRefColumn1
        '
        Me.lblRefColumn1.Height = 0.8125!
        Me.lblRefColumn1.HyperLink = Nothing
        Me.lblRefColumn1.Left = 0.0625!
        Me.lblRefColumn1.Name = "lblRefColumn1"
        Me.lblRefColumn1.Style = "font-family: Arial; font-size: 12pt; text-align: left; white-space: nowrap; ddo-" & _
            "char-set: 1"
        Me.lblRefColumn1.Text = "99999"
        Me.lblRefColumn1.Top = 4.8125!
        Me.lblRefColumn1.Visible = False
        Me.lblRefColumn1.Width = 0.5!
        '
        'lblInvAmountColumn1
        '
        Me.lblInvAmountColumn1.Height = 0.8125!
        Me.lblInvAmountColumn1.HyperLink = Nothing
        Me.lblInvAmountColumn1.Left = 0.625!
        Me.lblInvAmountColumn1.Name = "lblInvAmountColumn1"
        Me.lblInvAmountColumn1.Style = "font-size: 12pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblInvAmountColumn1.Text = "$999999.99"
        Me.lblInvAmountColumn1.Top = 4.8125!
        Me.lblInvAmountColumn1.Visible = False
        Me.lblInvAmountColumn1.Width = 0.9375!
        '
        'lblRefColumn2
        '
        Me.lblRefColumn2.Height = 0.8125!
        Me.lblRefColumn2.HyperLink = Nothing
        Me.lblRefColumn2.Left = 1.6875!
        Me.lblRefColumn2.Name = "lblRefColumn2"
        Me.lblRefColumn2.Style = "font-family: Arial; font-size: 12pt; text-align: left; white-space: nowrap; ddo-" & _
            "char-set: 1"
        Me.lblRefColumn2.Text = "99999"
        Me.lblRefColumn2.Top = 4.8125!
        Me.lblRefColumn2.Visible = False
        Me.lblRefColumn2.Width = 0.5!
        '
        'lblInvAmountColumn2
        '
        Me.lblInvAmountColumn2.Height = 0.8125!
        Me.lblInvAmountColumn2.HyperLink = Nothing
        Me.lblInvAmountColumn2.Left = 2.25!
        Me.lblInvAmountColumn2.Name = "lblInvAmountColumn2"
        Me.lblInvAmountColumn2.Style = "font-size: 12pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblInvAmountColumn2.Text = "$999999.99"
        Me.lblInvAmountColumn2.Top = 4.8125!
        Me.lblInvAmountColumn2.Visible = False
        Me.lblInvAmountColumn2.Width = 0.9375!
        '
        'lblRefColumn3
        '
        Me.lblRefColumn3.Height = 0.813!
        Me.lblRefColumn3.HyperLink = Nothing
        Me.lblRefColumn3.Left = 3.313!
        Me.lblRefColumn3.Name = "lblRefColumn3"
        Me.lblRefColumn3.Style = "font-family: Arial; font-size: 12pt; text-align: left; white-space: nowrap; ddo-" & _
            "char-set: 1"
        Me.lblRefColumn3.Text = "99999"
        Me.lblRefColumn3.Top = 4.8125!
        Me.lblRefColumn3.Visible = False
        Me.lblRefColumn3.Width = 0.5!
        '
        'lblInvAmountColumn3
        '
        Me.lblInvAmountColumn3.Height = 0.813!
        Me.lblInvAmountColumn3.HyperLink = Nothing
        Me.lblInvAmountColumn3.Left = 3.875!
        Me.lblInvAmountColumn3.Name = "lblInvAmountColumn3"
        Me.lblInvAmountColumn3.Style = "font-size: 12pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblInvAmountColumn3.Text = "$999999.99"
        Me.lblInvAmountColumn3.Top = 4.8125!
        Me.lblInvAmountColumn3.Visible = False
        Me.lblInvAmountColumn3.Width = 0.938!
        '
        'lblRefColumn4
        '
        Me.lblRefColumn4.Height = 0.8125!
        Me.lblRefColumn4.HyperLink = Nothing
        Me.lblRefColumn4.Left = 4.9375!
        Me.lblRefColumn4.Name = "lblRefColumn4"
        Me.lblRefColumn4.Style = "font-family: Arial; font-size: 12pt; text-align: left; white-space: nowrap; ddo-" & _
            "char-set: 1"
        Me.lblRefColumn4.Text = "99999"
        Me.lblRefColumn4.Top = 4.8125!
        Me.lblRefColumn4.Visible = False
        Me.lblRefColumn4.Width = 0.5!
        '
        'lblInvAmountColumn4
        '
        Me.lblInvAmountColumn4.Height = 0.813!
        Me.lblInvAmountColumn4.HyperLink = Nothing
        Me.lblInvAmountColumn4.Left = 5.5!
        Me.lblInvAmountColumn4.Name = "lblInvAmountColumn4"
        Me.lblInvAmountColumn4.Style = "font-size: 12pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblInvAmountColumn4.Text = "$999999.99"
        Me.lblInvAmountColumn4.Top = 4.8125!
        Me.lblInvAmountColumn4.Visible = False
        Me.lblInvAmountColumn4.Width = 0.938!
        '
        'lblCredits
        '
        Me.lblCredits.Height = 0.2!
        Me.lblCredits.HyperLink = Nothing
        Me.lblCredits.Left = 3.813!
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblCredits.Text = "Credits:"
        Me.lblCredits.Top = 6.4375!
        Me.lblCredits.Visible = False
        Me.lblCredits.Width = 1.0625!
        '
        'lblCreditsAmount
        '
        Me.lblCreditsAmount.Height = 0.2!
        Me.lblCreditsAmount.HyperLink = Nothing
        Me.lblCreditsAmount.Left = 5.125!
        Me.lblCreditsAmount.Name = "lblCreditsAmount"
        Me.lblCreditsAmount.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblCreditsAmount.Text = "CreditsAmount"
        Me.lblCreditsAmount.Top = 6.4375!
        Me.lblCreditsAmount.Visible = False
        Me.lblCreditsAmount.Width = 1.25!
        '
        'lblIsVoided
        '
        Me.lblIsVoided.Height = 0.375!
        Me.lblIsVoided.HyperLink = Nothing
        Me.lblIsVoided.Left = 0.125!
        Me.lblIsVoided.Name = "lblIsVoided"
        Me.lblIsVoided.Style = "font-family: Arial; font-size: 24pt; font-weight: bold; text-align: center; white" & _
            "-space: nowrap; ddo-char-set: 0"
        Me.lblIsVoided.Text = "VOID"
        Me.lblIsVoided.Top = 0.875!
        Me.lblIsVoided.Visible = False
        Me.lblIsVoided.Width = 1.0!
        '
        'picInvoiceLogo
        '
        Me.picInvoiceLogo.Height = 0.563!
        Me.picInvoiceLogo.ImageData = Nothing
        Me.picInvoiceLogo.Left = 3.25!
        Me.picInvoiceLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picInvoiceLogo.Name = "picInvoiceLogo"
        Me.picInvoiceLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picInvoiceLogo.Top = 0.5625!
        Me.picInvoiceLogo.Width = 1.438!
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
        'rptINVCustomerInvoice
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" & _
                    ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditedSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditedTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalResidentCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRefColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvAmountColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRefColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvAmountColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRefColumn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvAmountColumn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRefColumn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvAmountColumn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditsAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIsVoided, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

#Region "Initialization routines"

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Counting happens here, after each page's header and detail. The text ends in "of "
        ' because txtPageCount, a page-count summary, supplies the total.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        ' With a three-page run the footers read "Page 1 of ", "Page 2 of " and "Page 3 of ", and
        ' txtPageCount completes each with 3.
        lblPage.Text = ("Page " & _iPageNumber & " of ")
        ' Date.Today is read as each footer is formatted, so the footer shows the run date in the
        ' current culture's short date format.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Restarting the count lets the footer number from 1 each time the report runs.
        _iPageNumber = 0
        ' ReportStart fires before any section's Format event, so the formatting applied by these
        ' three calls is in place before the first header or band is laid out.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' The title is copied on every page, so it follows whatever Title held when the report
        ' started.
        lblTitlePerPage.Text = _sTitle
        ' _iPageNumber is incremented only in PageFooter_Format, so it is still 0 while the first
        ' page's header is formatted. The first page always shows its header, and later pages
        ' follow the user option.
        If _iPageNumber = 0 Then
            ' PageHeader is hidden in the designer, so this assignment is what makes the first
            ' page's header appear.
            PageHeader.Visible = True
        Else
            'the header shows up based on user settings
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' lblTitlePerPage starts hidden and is turned on from the second page's header onward;
        ' nothing hides it again within the run.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        ' Reads the field behind Title, so ReportHeader and page header show the same text.
        lblTitle.Text = _sTitle

        ' SubTitle must be set before the report runs, at least to an empty string, because Length
        ' on Nothing throws.
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the band for Invoices(_iIndex). It looks up the customer, price list and remit
    ''' contact, cleans the comment, then builds totals from _Details. Totals and dates are filled
    ''' only when the customer has a price list.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Local and False by default, so when no customer detail is present tax lines are hidden
        ' and resident tax lines are stripped from the comment.
        Dim blnUseTotalResidentTotalAmount As Boolean
        Dim invoice As Transaction
        Dim siteFEs As FinancialEntityList
        Dim resSiteFE As FinancialEntity
        Dim pricelists As PriceListList
        ' Stays Nothing unless the customer's price list is found; that Nothing skips the whole
        ' totals block further down.
        Dim CustomerPriceList As PriceList = Nothing
        Dim UseWholeSaleTotals As Boolean
        Dim resCont As Contact
        Dim CustomerComment As String


        ' Guards against an index at or past the end, where FetchData has already cleared _Details
        ' and ended the data.
        If Invoices.Count > _iIndex Then
            ' New lists are made per invoice so rows from one invoice's lookups cannot appear in
            ' the next.
            siteFEs = New FinancialEntityList
            pricelists = New PriceListList
            ' Invoices(_iIndex) is the same transaction FetchData used to load _Details, which
            ' keeps the band's header fields and its totals in step.
            invoice = Invoices(_iIndex)

            ' Set on every invoice, in both directions, so a VOID mark from one invoice does not
            ' carry over to the next.
            lblIsVoided.Visible = invoice.IsVoided
            ' Reset per invoice because both this method and DisplayCreditInfo may switch the
            ' label to "Total Credit:" for a negative amount.
            lblPayTotalLabel.Text = "Pay This Total:"

            ' The file path is tried first when it names a valid image. Image.FromFile keeps the
            ' file open while the image is in use. Any other non-empty path falls through to the
            ' shared document store.
            If picInvoiceLogo.Image Is Nothing AndAlso Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso Globals.GlobalSettings.UserOptions.InvoiceLogoPath <> "" AndAlso IsValidImage(Globals.GlobalSettings.UserOptions.InvoiceLogoPath) Then
                'insert the site logo
                picInvoiceLogo.Image = Image.FromFile(Globals.GlobalSettings.UserOptions.InvoiceLogoPath)
            ElseIf picInvoiceLogo.Image Is Nothing AndAlso Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso Globals.GlobalSettings.UserOptions.InvoiceLogoPath <> "" Then
                ' The shared document is fetched by the fixed invoice logo template name and type,
                ' at the priority from the user options.
                Dim imageStream As Stream = SharedDocument.GetDataByNameAndTypeAndPriority(SharedDocument.GenericTemplateFileNames.InvoiceLogoImage, SharedDocument.FileTypes.GenericTemplate, Globals.GlobalSettings.UserOptions.InvoiceLogoPathPriority)

                ' The code allows for a Nothing stream here, handing it to IsValidImage first and
                ' disposing it in the next branch only when it exists.
                If modGeneral.IsValidImage(imageStream) Then
                    ' An image made with Image.FromStream needs its stream to stay open while the
                    ' image is in use, so imageStream must not be disposed while picInvoiceLogo
                    ' holds it.
                    picInvoiceLogo.Image = Image.FromStream(imageStream)
                ElseIf imageStream IsNot Nothing Then
                    ' An unusable stream has no other owner, so it is released here.
                    imageStream.Dispose()
                End If
            End If

            'Get customer Detail first
            siteFEs.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, invoice.PrimaryEntityID)
            ' The first row of the entity lookup is taken as the invoice's customer.
            If siteFEs.Count > 0 Then
                resSiteFE = siteFEs(0)
                lblCustomerName.Text = resSiteFE.DisplayName

                ' Kept in a field rather than a local because ProcessInventoryDetail calls
                ' GetBasePrice and GetBasePriceWeb on it; it is assigned only on this path.
                _CustomerDetail = resSiteFE.GetCustomerDetail

                ' An empty customer comment leaves whatever text is already on the control.
                If _CustomerDetail.InvoiceComment <> "" Then
                    lblInvoiceComment.Text = _CustomerDetail.InvoiceComment
                End If

                'need pricelist object to pass in to GetCorrectPriceWeb function
                pricelists.DBFind(PriceListList.DBFindEnum.ByID, _CustomerDetail.PriceListID)
                ' A PriceListID that matches no price list leaves CustomerPriceList as Nothing, so
                ' totals, date and reference are not filled for this invoice.
                If pricelists.Count() > 0 Then
                    CustomerPriceList = pricelists.Item(0)
                End If
            Else
                'we should only get here if the customer doesn't exist
                'needs to insert company name on invoice
                lblSiteInvoice.Text = "Invoice"
                ' CustomerPriceList stays Nothing on this path, so the totals block below is
                ' skipped.
                lblCustomerName.Text = ""
            End If

            'get primary resident contact
            If (_CustomerDetail Is Nothing _
                        OrElse _CustomerDetail.RemitContactID < 0) Then

                ' A RemitContactID below zero means the customer has no remit contact, so the
                ' site's primary contact is used instead.
                resCont = Globals.GlobalSettings.Site.GetPrimaryContact
            Else
                ' A fresh list per lookup, so the count test below reflects only this contact ID.
                Dim resContacts As New ContactList()

                resContacts.DBFind(ContactList.DBFindEnum.ByID, _CustomerDetail.RemitContactID)

                ' If the stored contact ID no longer matches a contact, the site's primary contact
                ' is used.
                If resContacts.Count > 0 Then
                    ' The first matching contact is used as the remit contact.
                    resCont = resContacts(0)
                Else
                    'should not get here, we may remove the ability to make a contact null
                    resCont = Globals.GlobalSettings.Site.GetPrimaryContact
                End If

            End If

            ' With no contact at all, the banner shows the site name and the remit block is
            ' hidden.
            If resCont Is Nothing Then
                ' With neither a remit contact nor a site primary contact, the banner falls back
                ' to the site name.
                lblSiteInvoice.Text = Globals.GlobalSettings.Site.Name
                lblRemitLabel.Visible = False
                lblRemitAddress.Visible = False
            Else
                ' The banner at the top of the band shows the remit contact's name rather than the
                ' fixed "Invoice" text.
                lblSiteInvoice.Text = resCont.DisplayName
                lblRemitLabel.Visible = True
                lblRemitAddress.Visible = True
                ' The remit block is the contact's name on the first line followed by the
                ' multi-line business address built with the flags shown.
                lblRemitAddress.Text = resCont.DisplayName _
                        & vbNewLine _
                        & resCont.DisplayMultiLineBusAddr(True, False, False)
            End If

            ' Both flags keep their False defaults when no customer detail is present.
            If Not _CustomerDetail Is Nothing Then
                ' IsTaxRemit becomes ShowTax in DisplayCreditInfo. It also decides whether the
                ' "Resident Total/Tax" lines stay in the comment.
                blnUseTotalResidentTotalAmount = _CustomerDetail.IsTaxRemit
                ' Decides whether the invoice total, subtotal and credit amounts come from
                ' wholesale (VendorPrice) sums or resident sums.
                UseWholeSaleTotals = _CustomerDetail.IsWholesaleOnInvoice
            End If
            ' Tax remit customers get CommentOrig as it is; others get the cleaned copy below.
            CustomerComment = invoice.CommentOrig

            ' The first pattern removes whole lines that start with "Resident Total:" or "Resident
            ' Tax:". The second collapses each run of two or more line breaks into one.
            ' "Items\r\nResident Tax: $1.00\r\nThanks" becomes "Items\r\nThanks". Blank lines
            ' elsewhere in the comment are collapsed as well.
            If Not blnUseTotalResidentTotalAmount Then
                ' remove all references to the tax remittance from the comments
                CustomerComment = Regex.Replace(Regex.Replace(invoice.CommentOrig, "^\s*Resident (Total|Tax):.*\r?$", "", RegexOptions.Multiline), "(\r?\n){2,}", vbNewLine)
            End If
            ' Later steps append the tax breakdown to this text or rewrite "Tax" in it, so this
            ' assignment has to come first.
            lblComment.Text = CustomerComment

            ' Amounts are held in Long or Double and passed to MoneyFormat; they are never divided
            ' here, so the unit of currency is whatever the detail fields hold.
            Dim ResidentTotal As Long = 0
            Dim WholeSaleTotal As Long = 0
            Dim TaxExemptTotal As Long = 0
            ' Tax and taxable sums are Double because base-price splitting yields fractional
            ' parts; they are rounded only when the final totals are formed.
            Dim TaxableSalesTotal As Double = 0
            Dim Tax1Total As Double = 0
            Dim Tax2Total As Double = 0
            Dim Tax3Total As Double = 0
            Dim Tax4Total As Double = 0
            Dim SalesTotal As Long = 0
            Dim SubTotal As Long = 0
            ' This second set receives the credited details through the same
            ' ProcessInventoryDetail call, so credits are split into resident, wholesale, tax and
            ' exempt parts exactly like sales.
            Dim ResidentPriceTotal As Double = 0
            Dim WholesalePriceTotal As Double = 0
            Dim Tax1PriceTotal As Double = 0
            Dim Tax2PriceTotal As Double = 0
            Dim Tax3PriceTotal As Double = 0
            Dim Tax4PriceTotal As Double = 0
            ' Long, like TaxExemptTotal, because ProcessInventoryDetail takes the exempt total
            ' ByRef as Long.
            Dim TaxExemptPriceTotal As Long = 0
            Dim TaxableSalesPriceTotal As Double = 0
            ' Credited taxable plus credited exempt amounts, rounded to Long; used as OrderCredits
            ' when the customer is not wholesale.
            Dim CreditSalesTotal As Long = 0

            'loop through details
            'get prices from the pricing database
            If Not CustomerPriceList Is Nothing Then
                ' Loaded before the loop because ProcessInventoryDetail finds each product's price
                ' in _ProductPrices without loading it itself.
                _ProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, CustomerPriceList.PriceListID)

                ' _Details holds what FetchData loaded for this invoice, including credit details
                ' when the user option asked for them.
                For Each invDetail As InventoryDetail In _Details
                    ' With credits included, a detail with a non-blank CreditReference goes to the
                    ' credit accumulators and every other detail goes to the sales accumulators.
                    ' With credits off, every detail counts as a sale. A reference made only of
                    ' spaces counts as blank.
                    If Not Globals.GlobalSettings.UserOptions.CustomerInvoiceIncludesCredits() OrElse
                        invDetail.CreditReference.Trim = "" Then

                        ' The accumulators are passed ByRef, so each call adds this detail's share
                        ' to the sales sums.
                        ProcessInventoryDetail(invDetail, invoice, CustomerPriceList, ResidentTotal, WholeSaleTotal,
                                                   Tax1Total, Tax2Total, Tax3Total, Tax4Total, TaxableSalesTotal,
                                                   TaxExemptTotal)
                    Else
                        ' Same routine, different accumulators: the credited detail is added to
                        ' the *PriceTotal set instead.
                        ProcessInventoryDetail(invDetail, invoice, CustomerPriceList, ResidentPriceTotal,
                            WholesalePriceTotal, Tax1PriceTotal, Tax2PriceTotal,
                            Tax3PriceTotal, Tax4PriceTotal, TaxableSalesPriceTotal,
                            TaxExemptPriceTotal)
                    End If
                Next

                ' The subtotal is taxable plus exempt sales, without tax. CreditSalesTotal is
                ' built the same way from the credited details.
                SalesTotal = CLng(TaxableSalesTotal + TaxExemptTotal)
                ' Taxable 1500.4 plus exempt 300 gives 1800.4, which CLng rounds to 1800.
                CreditSalesTotal = CLng(TaxableSalesPriceTotal + TaxExemptPriceTotal)

                ' Wholesale customers are billed the VendorPrice sum; all others the sum of each
                ' detail's ResidentTotalAmount.
                Dim InvoiceTotal As Long = If(UseWholeSaleTotals, WholeSaleTotal, ResidentTotal)
                ' CInt and CLng round halves to even, so a tax sum of 2.5 becomes 2 and 3.5
                ' becomes 4. A sum outside the Integer range raises OverflowException before it is
                ' widened to Long.
                Dim TaxTotal As Long = CInt(Tax1Total + Tax2Total + Tax3Total + Tax4Total)
                ' Example: 1234.5 becomes 1234 under half-to-even rounding before being stored as
                ' Long.
                Dim TaxableSales As Long = CInt(TaxableSalesTotal)
                ' Already Long, so it is copied without rounding.
                Dim TaxExemptSales As Long = TaxExemptTotal
                ' Wholesale customers' credits come from the credited VendorPrice sum; others from
                ' credited taxable plus exempt sales.
                Dim OrderCredits As Long = CLng(If(UseWholeSaleTotals, WholesalePriceTotal, CreditSalesTotal))
                ' Rounded the same way as TaxTotal, from the credited tax sums.
                Dim TaxCredits As Long = CInt(Tax1PriceTotal + Tax2PriceTotal + Tax3PriceTotal + Tax4PriceTotal)
                ' Wholesale customers' subtotal equals their invoice total; others see sales
                ' before tax.
                SubTotal = If(UseWholeSaleTotals, WholeSaleTotal, SalesTotal)

                ' Tax remit customers are shown the tax and the full invoice total, or the
                ' wholesale total without a tax line. All other customers see the subtotal as the
                ' amount due.
                If blnUseTotalResidentTotalAmount Then
                    ' Wholesale tax remit customers get no tax line, since the wholesale sum
                    ' carries no separate tax.
                    If UseWholeSaleTotals Then
                        lblTaxAmount.Visible = False
                        lblTaxLabel.Visible = False
                    Else
                        lblTaxAmount.Visible = True
                        lblTaxLabel.Visible = True
                        lblTaxAmount.Text = MoneyFormat(TaxTotal)
                    End If
                    ' For tax remit customers the total due is InvoiceTotal, which already
                    ' includes tax when it comes from ResidentTotalAmount.
                    lblTotalAmount.Text = MoneyFormat(InvoiceTotal)
                Else
                    lblTaxAmount.Visible = False
                    lblTaxLabel.Visible = False
                    ' Without tax remit the amount due is the subtotal, so no tax is shown or
                    ' charged on the invoice face.
                    lblTotalAmount.Text = MoneyFormat(SubTotal)
                End If

                ' insert credit information when necessary
                If Globals.GlobalSettings.UserOptions.CustomerInvoiceIncludesCredits Then
                    ' When credits are shown, DisplayCreditInfo overwrites lblTotalAmount with the
                    ' credit-adjusted figure.
                    DisplayCreditInfo(blnUseTotalResidentTotalAmount, InvoiceTotal, OrderCredits, TaxCredits,
                                      SubTotal, TaxableSales, TaxExemptSales, invoice, UseWholeSaleTotals)
                Else
                    ' hide all credit info by default
                    lblCreditsAmount.Visible = False
                    ' Both credit controls start hidden in the designer; hiding them here makes
                    ' that explicit for this branch.
                    lblCredits.Visible = False

                    ' Show tax breakdown in the comments instead for customers who do not get credit breakdowns
                    If blnUseTotalResidentTotalAmount Then
                        ' This breakdown is added only for tax remit customers whose invoices do
                        ' not list credits. The credit path adds its own breakdown.
                        lblComment.Text &= vbNewLine & vbNewLine & "Taxable Sales: " &
                            MoneyFormat(TaxableSales) & vbNewLine & "Tax Exempt Sales: " &
                            MoneyFormat(TaxExemptSales)
                    End If
                End If

                ' Set after any credit handling, so the subtotal line never reflects credits even
                ' when the total does.
                lblSubtotal.Text = MoneyFormat(SubTotal)
                ' DatePosted is printed in the current culture's short date format.
                lblDate.Text = invoice.DatePosted.ToShortDateString
                lblReference.Text = invoice.CustomerInvoiceReference
                ' lblUser is hidden in the designer; this replaces its placeholder text with a
                ' single space.
                lblUser.Text = " "
            End If ' if resSiteFE Is Nothing or pricelists.Count() = 0 then do nothing.

            ' display the total credit flag on the invoice.
            If SubTotal < 0 Then
                ' This check uses SubTotal before credits. DisplayCreditInfo makes its own check
                ' on the total after credits.
                lblPayTotalLabel.Text = "Total Credit:"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next invoice and loads its details into _Details, adding credit details when
    ''' the user option asks for them. Past the end it clears _Details and signals EOF.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        ' _iIndex starts at -1, so the first FetchData moves to index 0, the first invoice.
        _iIndex += 1

        If Invoices.Count < _iIndex - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

        ' EOF comes from this test: a row exists only while Count exceeds _iIndex. With 3
        ' invoices, the calls at index 0, 1 and 2 fetch rows, and the fourth call, at index 3,
        ' ends the report.
        If Invoices.Count > _iIndex Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

        ' Details are loaded only when a row exists, and into the shared _Details that
        ' Detail_Format and DisplayCreditInfo both read.
        If eArgs.EOF = False Then
            'NOTE: Keep with the grid when populating 
            'DBFind the same activity details shown in the activity grid
            If Invoices(CInt(_iIndex)).DatePosted < Globals.GlobalSettings.UserOptions.Version5UpgradeDate Then
                ' Invoices posted before the upgrade date load their details by transaction ID.
                ' Later ones load their sale lines (not the resident lines those sum) and fall
                ' back to transaction ID when that returns nothing.
                _Details.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, Invoices(CInt(_iIndex)).TransactionID)
            Else
                ' Invoices posted on or after the upgrade date try the sale-detail lookup first.
                _Details.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Invoices(CInt(_iIndex)).TransactionID)
                ' An empty sale-detail result falls back to the plain transaction-ID lookup.
                If _Details.Count < 1 Then _Details.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, Invoices(CInt(_iIndex)).TransactionID)
            End If

            ' When configured, may grab credits with invoice information 
            If Globals.GlobalSettings.UserOptions.CustomerInvoiceIncludesCredits AndAlso _Details.Count > 0 Then
                ' This call passes False after the lookups above and reads
                ' _Details(0).CustomerSiteID, so it runs only when at least one detail is loaded
                ' for the invoice.
                _Details.DBFind(False, InventoryDetailList.DBFindEnum.ByClosureParentProductPrice, Invoices(_iIndex).InvoiceID, _Details(0).CustomerSiteID, 0)
            End If
        Else
            ' Past the last invoice the shared list is emptied, so nothing from the final invoice
            ' remains in _Details.
            _Details.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Shows the credit section and the amount due after credits. It then groups credit amounts by
    ''' reference into four sorted columns. ShowTax adds each detail's four resident taxes to its
    ''' amount and shows the tax lines.
    ''' </summary>
    Private Sub DisplayCreditInfo(ByVal ShowTax As Boolean, ByVal Total As Long, ByVal OrderCredits As Long, ByVal TaxCredits As Long, ByVal SubTotal As Long, ByVal TaxSales As Long, ByVal NonTaxSales As Long, ByVal Invoice As Transaction, ByVal UseWholeSaleTotals As Boolean)
        ' All credit-summary controls start hidden in the designer; this method is only called
        ' when credits are included, and it shows every one of them.
        lblCreditedSales.Visible = True
        lblCreditedTax.Visible = True
        lblTotalResidentCredit.Visible = True
        lblCreditSummary.Visible = True
        Label37.Visible = True
        Label44.Visible = True
        Label45.Visible = True
        Label46.Visible = True
        Label47.Visible = True
        Label48.Visible = True
        Label50.Visible = True
        Label49.Visible = True
        Line12.Visible = True
        Line8.Visible = True
        Line9.Visible = True
        Line14.Visible = True
        lblRefColumn1.Visible = True
        lblInvAmountColumn1.Visible = True
        lblRefColumn2.Visible = True
        lblInvAmountColumn2.Visible = True
        lblRefColumn3.Visible = True
        lblInvAmountColumn3.Visible = True
        lblRefColumn4.Visible = True
        lblInvAmountColumn4.Visible = True
        lblCredits.Visible = True
        lblCreditsAmount.Visible = True

        ' With tax, the amount due starts from the full invoice total and both order and tax
        ' credits are applied.
        If ShowTax Then
            ' Credits are added, not subtracted, so they lower the amount due only when they carry
            ' a negative sign. A total of 10000 with order credits of -2500 and tax credits of
            ' -200 shows 7300.
            lblTotalAmount.Text = MoneyFormat(Total + OrderCredits + TaxCredits)
            ' With Total 1000, OrderCredits -1200 and TaxCredits -50 the result is -250, so the
            ' label switches to "Total Credit:".
            If (Total + OrderCredits + TaxCredits) < 0 Then lblPayTotalLabel.Text = "Total Credit:"
            ' The Credits line shows the same combined credit that was applied to the total.
            lblCreditsAmount.Text = MoneyFormat(OrderCredits + TaxCredits)
        Else
            ' Without tax, the subtotal is used and only order credits apply: 8000 with -1000
            ' shows 7000.
            lblTotalAmount.Text = MoneyFormat(SubTotal + OrderCredits)
            If (SubTotal + OrderCredits) < 0 Then lblPayTotalLabel.Text = "Total Credit:"
            ' Tax credits are left out of both the total and the Credits line on this path.
            lblCreditsAmount.Text = MoneyFormat(OrderCredits)
        End If

        ' Order credits alone, regardless of ShowTax.
        lblCreditedSales.Text = "Credited Sales: " & MoneyFormat(OrderCredits)
        ' Order plus tax credits; shown even when ShowTax is False and tax credits are not applied
        ' to the total.
        lblTotalResidentCredit.Text = "Total Resident Credits: " & MoneyFormat(OrderCredits + TaxCredits)

        If ShowTax Then
            ' The custom label replaces the word "Tax" in the tax label, the comment, the appended
            ' sales lines and the credited-tax line.
            If Globals.GlobalSettings.UserOptions.UseCustomTaxLabel Then
                ' Replace is case-sensitive and changes every "Tax" in the comment. With the label
                ' "Levy", "Taxable" becomes "Levyable", while "tax" is left as it is. The lines
                ' appended next are added after the replacement and keep their wording.
                lblTaxLabel.Text = Globals.GlobalSettings.UserOptions.CustomTaxLabel & ":"
                ' change "Tax" to the custom tax label throughout the comment section
                lblComment.Text = lblComment.Text.Replace("Tax", Globals.GlobalSettings.UserOptions.CustomTaxLabel)
                ' The breakdown uses "Eligible" and "Exempt" wording with the custom label,
                ' instead of "Taxable Sales" and "Tax Exempt Sales".
                lblComment.Text &= vbNewLine & vbNewLine &
                        Globals.GlobalSettings.UserOptions.CustomTaxLabel & " Eligible Sales: " & MoneyFormat(TaxSales) &
                        vbNewLine & Globals.GlobalSettings.UserOptions.CustomTaxLabel & " Exempt Sales: " & MoneyFormat(NonTaxSales)

                ' account for custom tax label in the credit section
                lblCreditedTax.Text = "Credited " & Globals.GlobalSettings.UserOptions.CustomTaxLabel & ": " & MoneyFormat(TaxCredits)
            Else
                ' Same breakdown as the non-credit path in Detail_Format, appended after a blank
                ' line.
                lblComment.Text &= vbNewLine & vbNewLine & "Taxable Sales: " & MoneyFormat(TaxSales) & vbNewLine &
                    "Tax Exempt Sales: " & MoneyFormat(NonTaxSales)
                lblCreditedTax.Text = "Credited Tax: " & MoneyFormat(TaxCredits)
            End If
        Else
            ' Without tax the tax label and the credited-tax line are hidden, matching the totals
            ' computed above.
            lblTaxLabel.Visible = False
            lblCreditedTax.Visible = False
        End If

        ' List the name of all transactions from which credits will be pulled
        Dim CreditHashTable As New Hashtable

        ' Show "Credit Summary" for originating credit invoices as reference to those original transaction numbers
        If Invoice.ClrAmount < 0 Then
            ' A negative ClrAmount marks this invoice as the source of credits, so its details are
            ' grouped by their own CreditReference.
            For Each _InvDetail In _Details
                ' Create HashTable to avoid duplicates
                Dim CreditAmount As Long = 0

                ' Wholesale invoices value credits at VendorPrice and all others at ResidentPrice.
                ' CLng rounds halves to even.
                If UseWholeSaleTotals Then
                    ' Example: QtyOrdered 3 at VendorPrice 250 gives 750.
                    CreditAmount = CLng(_InvDetail.QtyOrdered * _InvDetail.VendorPrice)
                Else
                    CreditAmount = CLng(_InvDetail.QtyOrdered * _InvDetail.ResidentPrice)
                End If


                If ShowTax Then
                    ' The four resident tax parts are summed, rounded once, and added to the
                    ' amount for that detail.
                    CreditAmount += CLng(_InvDetail.ResidentTaxAmount + _InvDetail.ResidentTaxAmount2 +
                                         _InvDetail.ResidentTaxAmount3 + _InvDetail.ResidentTaxAmount4)
                End If

                ' Amounts that share a key are summed. References "1002" 500, "1001" 300 and
                ' "1002" 200 give 1001 = 300 and 1002 = 700.
                If Not CreditHashTable.Contains(_InvDetail.CreditReference.Trim) Then
                    CreditHashTable.Add(_InvDetail.CreditReference.Trim, CreditAmount)
                Else
                    CreditHashTable(_InvDetail.CreditReference.Trim) += CreditAmount
                End If
            Next
            ' The heading tells the reader the references are this invoice's own order credits.
            lblCreditSummary.Text = "Order Credit Summary"
        Else
            ' Show "Credit Summary" for disbursing payment invoices to the original transaction which created the credit
            _Details.ActivateFilter("CreditReference <> ''")

            ' The filter stays on _Details until DeactivateFilter below, so the ID list and the
            ' loop see only the details that have a credit reference.
            Dim CreditIdList As String = _Details.BuildIDList(InventoryDetailList.IDListTypeEnum.CreditReference)

            ' Holds the transactions named by the filtered details' credit references, so each
            ' detail can be mapped to its source invoice.
            Dim creditInvoices As New TransactionList
            creditInvoices.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, CreditIdList)

            For Each _InvDetail In _Details
                ' The detail's TransactionID is looked up in that list; the summary key is the
                ' found transaction's InvoiceID, so details from one source invoice add up under
                ' one key.
                Dim creditTrans As Transaction = creditInvoices.Find(_InvDetail.TransactionID)
                Dim CreditAmount As Long = 0

                If UseWholeSaleTotals Then
                    CreditAmount = CLng(_InvDetail.QtyOrdered * _InvDetail.VendorPrice)
                Else
                    CreditAmount = CLng(_InvDetail.QtyOrdered * _InvDetail.ResidentPrice)
                End If

                If ShowTax Then
                    CreditAmount += CLng(_InvDetail.ResidentTaxAmount + _InvDetail.ResidentTaxAmount2 + _InvDetail.ResidentTaxAmount3 + _InvDetail.ResidentTaxAmount4)
                End If

                ' Keys are InvoiceID converted to text and trimmed, so they sort as strings below
                ' just like the other branch's keys.
                If Not CreditHashTable.Contains(CStr(creditTrans.InvoiceID).Trim) Then
                    CreditHashTable.Add(CStr(creditTrans.InvoiceID).Trim, CreditAmount)
                Else
                    CreditHashTable(CStr(creditTrans.InvoiceID).Trim) += CreditAmount
                End If
            Next

            ' This must run before _Details is read again. Otherwise later code sees only the
            ' filtered rows.
            _Details.DeactivateFilter()
            ' The heading for invoices that consume credits from earlier transactions.
            lblCreditSummary.Text = "Credit Summary"
        End If

        ' The columns are built with &=. Clearing them first removes the designer placeholders and
        ' anything written by an earlier call.
        lblRefColumn1.Text = String.Empty
        ' Each amount label is cleared together with its reference label so the two stay
        ' line-for-line aligned.
        lblInvAmountColumn1.Text = String.Empty
        lblRefColumn2.Text = String.Empty
        lblInvAmountColumn2.Text = String.Empty
        lblRefColumn3.Text = String.Empty
        lblInvAmountColumn3.Text = String.Empty
        lblRefColumn4.Text = String.Empty
        lblInvAmountColumn4.Text = String.Empty

        ' Runs 0 to 3 and wraps, picking which column pair receives the next key.
        Dim columnCount As Integer = 0
        ' Hashtable enumeration order is not defined, so the keys are copied into a list that can
        ' be sorted.
        Dim sortedKeys As New ArrayList

        ' Alphabetically sort keys by invoice reference and add to a temporary arraylist
        For Each dictionary As DictionaryEntry In CreditHashTable
            If Not sortedKeys.Contains(dictionary.Key) Then
                sortedKeys.Add(dictionary.Key)
            End If
        Next
        ' The keys are strings, so they sort as text, not as numbers. "9", "10" and "100" sort as
        ' "10", "100", "9".
        sortedKeys.Sort()

        ' run through temporary arraylist to display sorted credit summary
        For Each item As String In sortedKeys
            ' Keys are dealt round-robin across the four columns. Six keys k0..k5 put k0 and k4 in
            ' column 1, k1 and k5 in column 2, k2 in column 3 and k3 in column 4. Reading each row
            ' left to right keeps the sorted order.
            Select Case columnCount
                Case 0
                    lblRefColumn1.Text &= item & vbNewLine
                    ' The key and its summed amount go to the same column pair, one line each, so
                    ' reference and amount sit on the same row.
                    lblInvAmountColumn1.Text &= MoneyFormat(CreditHashTable(item)) & vbNewLine
                Case 1
                    lblRefColumn2.Text &= item & vbNewLine
                    lblInvAmountColumn2.Text &= MoneyFormat(CreditHashTable(item)) & vbNewLine
                Case 2
                    lblRefColumn3.Text &= item & vbNewLine
                    lblInvAmountColumn3.Text &= MoneyFormat(CreditHashTable(item)) & vbNewLine
                Case 3
                    lblRefColumn4.Text &= item & vbNewLine
                    lblInvAmountColumn4.Text &= MoneyFormat(CreditHashTable(item)) & vbNewLine
            End Select

            columnCount += 1
            ' Wrapping at 4 starts the next row in the first column.
            If columnCount = 4 Then columnCount = 0
        Next
    End Sub

    ''' <summary>
    ''' Adds one detail to the accumulators passed ByRef. The resident and wholesale totals grow on
    ''' every call. Taxable, exempt and tax totals are split by detail type, price list and product
    ''' tax flags.
    ''' </summary>
    Private Sub ProcessInventoryDetail(ByVal inventoryDeet As InventoryDetail, ByVal Invoice As Transaction, ByVal PriceList As PriceList, ByRef ResidentTotal As Long, ByRef WholesaleTotal As Long, ByRef Tax1Total As Double, ByRef Tax2Total As Double, ByRef Tax3Total As Double, ByRef Tax4Total As Double, ByRef TaxableSalesTotal As Double, ByRef TaxExemptTotal As Long)

        ' The base price and four tax parts are filled by GetBasePrice or GetBasePriceWeb through
        ' the arguments they are passed in.
        Dim ResidentBasePrice As Double
        Dim ResidentTax1 As Double
        Dim ResidentTax2 As Double
        Dim ResidentTax3 As Double
        Dim ResidentTax4 As Double

        ' add this price item to the price totals
        ResidentTotal += inventoryDeet.ResidentTotalAmount
        ' Both totals are accumulated for every detail. The caller later chooses one of them based
        ' on IsWholesaleOnInvoice.
        WholesaleTotal += CLng(inventoryDeet.VendorPrice * inventoryDeet.QtyOrdered)

        ' remove this price item from the sales and tax totals
        If inventoryDeet.Type = InventoryDetail.InventoryDetailType.Unspecified Then
            ' A Misc detail on a taxable price list takes its taxes straight from the detail. If
            ' any of the four taxes is nonzero, its whole subtotal counts as taxable sales.
            ' Otherwise the subtotal counts as exempt.
            If PriceList.IsTaxable Then

                ' Example: taxes 0, 0, 0.5 and 0 make the whole subtotal of 1000 taxable, and 0.5
                ' goes to Tax3Total.
                If inventoryDeet.ResidentTaxAmount <> 0 OrElse
                    inventoryDeet.ResidentTaxAmount2 <> 0 OrElse
                    inventoryDeet.ResidentTaxAmount3 <> 0 OrElse
                    inventoryDeet.ResidentTaxAmount4 <> 0 Then

                    ' The stored per-detail tax amounts are used as they are, with no
                    ' recomputation from the price list.
                    Tax1Total += inventoryDeet.ResidentTaxAmount
                    Tax2Total += inventoryDeet.ResidentTaxAmount2
                    Tax3Total += inventoryDeet.ResidentTaxAmount3
                    Tax4Total += inventoryDeet.ResidentTaxAmount4
                    'add base price back into total taxable sales
                    TaxableSalesTotal += inventoryDeet.ResidentSubTotalAmount
                Else
                    ' TaxExemptTotal is Long, so the subtotal is rounded half-to-even as it is
                    ' added.
                    TaxExemptTotal += inventoryDeet.ResidentSubTotalAmount
                End If
            Else
                ' remove base price minus tax from Taxable sales
                'and tax payment
                'Each product price has it's tax computed differently.
                ResidentBasePrice = 0
                ' These are reset for every call so that an untaxed product, which skips the
                ' base-price split, adds zero in the lines below.
                ResidentTax1 = 0
                ' Reset for the same reason as ResidentTax1 and ResidentBasePrice above.
                ResidentTax2 = 0
                ResidentTax3 = 0
                ResidentTax4 = 0

                ' Every product on a detail must have a price in _ProductPrices, which
                ' Detail_Format loads before its loop. ProductPricing is used here without a
                ' Nothing check.
                Dim ProductPricing As ProductPrice = _ProductPrices.Find(ProductPriceList.FindEnum.ByProductID, inventoryDeet.ProductID)

                ' Collect invoices are tested against the Web tax flags and the Web base-price
                ' split. All other invoices use the IsTaxable flags and GetBasePrice.
                If Invoice.Detail.IsCollect Then
                    ' Any one of the four Web tax flags is enough to send the product through the
                    ' base-price split.
                    If ProductPricing.WebTaxable OrElse
                        ProductPricing.WebTaxable2 OrElse
                        ProductPricing.WebTaxable3 OrElse
                        ProductPricing.WebTaxable4 Then
                        ' get ResidentBasePrice before taxation and tax components.
                        ' but don't pass the base price on to the calling transaction
                        TaxExemptTotal += CLng(inventoryDeet.QtyOrdered * ProductPricing.TaxExemptAmount)
                        ' Only the per-unit TaxExemptAmount is counted as exempt. The rest is
                        ' passed in to be split into base price and four taxes. For a resident
                        ' price of 500, an exempt amount of 100 and a quantity of 3, 300 goes to
                        ' TaxExemptTotal and 1200 is passed in.
                        _CustomerDetail.GetBasePriceWeb(ProductPricing,
                                                   (inventoryDeet.ResidentPrice - ProductPricing.TaxExemptAmount) *
                                                   inventoryDeet.QtyOrdered, 0, 0, 0, 0,
                                                   ResidentBasePrice, ResidentTax1, ResidentTax2,
                                                   ResidentTax3, ResidentTax4)
                    Else
                        ' An untaxed collect product counts its full resident price times quantity
                        ' as exempt; the base price and taxes stay zero, so nothing is added to
                        ' taxable sales.
                        TaxExemptTotal += CLng(inventoryDeet.ResidentPrice * inventoryDeet.QtyOrdered)
                    End If
                Else
                    ' Any one of the four IsTaxable flags is enough to send the product through
                    ' the base-price split.
                    If ProductPricing.IsTaxable OrElse
                        ProductPricing.IsTaxable2 OrElse
                        ProductPricing.IsTaxable3 OrElse
                        ProductPricing.IsTaxable4 Then

                        ' get ResidentBasePrice before taxation and tax components.
                        ' but don't pass the base price on to the calling transaction.
                        TaxExemptTotal += CLng(inventoryDeet.QtyOrdered * ProductPricing.TaxExemptAmount)
                        ' Same split as the Web path: the exempt share has already been counted,
                        ' and only the remaining amount is divided into base price and taxes.
                        _CustomerDetail.GetBasePrice(ProductPricing,
                                                   (inventoryDeet.ResidentPrice - ProductPricing.TaxExemptAmount) *
                                                   inventoryDeet.QtyOrdered, 0, 0, 0, 0,
                                                   ResidentBasePrice, ResidentTax1, ResidentTax2,
                                                   ResidentTax3, ResidentTax4)
                    Else
                        ' Example: ResidentPrice 250 and quantity 4 add 1000 to the exempt total.
                        TaxExemptTotal += CLng(inventoryDeet.ResidentPrice * inventoryDeet.QtyOrdered)
                    End If
                End If
                ' add the customer's tax matrix to the tax total and the category totals (taxable and base)
                Tax1Total += ResidentTax1
                ' Each tax part goes to its own total so Detail_Format can sum the four later.
                Tax2Total += ResidentTax2
                Tax3Total += ResidentTax3
                Tax4Total += ResidentTax4
                ' Only the base-price share of a taxed product counts as taxable sales; its
                ' tax-exempt share was already added to TaxExemptTotal above.
                TaxableSalesTotal += ResidentBasePrice
            End If
        Else
            ' Details that are not Misc add VendorPrice times quantity to the exempt total, in
            ' resident mode as well as wholesale mode.
            TaxExemptTotal += CLng(inventoryDeet.VendorPrice * inventoryDeet.QtyOrdered)
        End If
    End Sub

#End Region

End Class
