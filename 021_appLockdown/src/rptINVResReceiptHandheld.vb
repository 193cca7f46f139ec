' Prints invoice lines as receipts, one block per handheld receipt number, through an
' ActiveReports section report that is fed row by row from code instead of a bound data source.
' The caller sets Invoice, InvoiceDetails and Residents before running it. FetchData then walks
' the residents and, for each one, that resident's filtered detail lines, publishing EntityID and
' HandheldReceipt fields so that every change of receipt number opens a new group. Detail_Format
' fills each line and adds to receipt totals that GroupFooter1_Format prints, resets and follows
' with a page break. The group header records the current resident and restarts the page count,
' which lets the page header and footer repeat resident details and number pages within one
' receipt; ReportStart loads users and hides or shifts optional columns, and ReportEnd clears the
' filter.
Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptINVResReceiptHandheld
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Must be set by the caller before the report runs. FetchData narrows it to one resident at a
    ''' time with ActivateFilter, and ReportEnd calls DeactivateFilter on it.
    ''' </summary>
    Public InvoiceDetails As InvoiceDetailList
    ''' <summary>
    ''' Stays Nothing until the first FetchData call, and that Nothing is what makes FetchData start
    ''' with the first resident. It is never set back to Nothing, so later resident changes go
    ''' through the search loop in FetchData.
    ''' </summary>
    Private _InvoiceDetailEnumerator As InvoiceDetailList.InvoiceDetailsEnumerator
    ''' <summary>
    ''' The current detail row. FetchData sets it, and Detail_Format and GroupHeader1_Format read it
    ''' for the same row.
    ''' </summary>
    Private _InvoiceDetail As InvoiceDetail

    Private _Residents As FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' The resident taken from the enumerator. Detail_Format prints and counts nothing while it is
    ''' Nothing.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Holds the last credit invoice looked up in Detail_Format. Its InvoiceID is compared with
    ''' each line's CreditInvoiceID to skip repeat lookups.
    ''' </summary>
    Private _CreditInvoice As New Invoice()
    ''' <summary>
    ''' Reused for every credit invoice lookup, and only its first entry is read.
    ''' </summary>
    Private _CreditInvoiceList As New InvoiceList()

    ''' <summary>
    ''' Receipt totals are kept as Long. Each Long is reset after every receipt footer.
    ''' </summary>
    Private _GroupSubtotal As Long 'NOT INCLUDING TAX
    Private _GroupTaxes As Long
    Private _GroupTotal As Long '(subtotal + taxes)
    ''' <summary>
    ''' Not a sum. It holds the BalanceAfter of the latest detail row of the receipt.
    ''' </summary>
    Private _GroupBalanceAfter As Long
    ''' <summary>
    ''' Must be set before the report runs. IsHandheld picks the first sort order, and IsIndigent
    ''' picks how totals are built and whether the start balance shows. InvoiceID, Reference and
    ''' DateFinalized feed the headers and the barcode.
    ''' </summary>
    Public Invoice As Invoice
    ''' <summary>
    ''' Sum of QtyShipped over the receipt's lines, printed as the item count in the footer.
    ''' </summary>
    Private _GroupQtyShipped As Integer
    Private _GroupSeparateShip As Boolean
    Public Property ResidentSSN As String = ""
    ''' <summary>
    ''' True from the group header until the group footer has printed. PageHeader_Format shows the
    ''' page header only while it is True.
    ''' </summary>
    Private _ProcessingResident As Boolean = False
    ''' <summary>
    ''' EntityID of the resident whose receipt is printing, or 0 when there is none. The page header
    ''' prefers it over the EntityID field.
    ''' </summary>
    Private _ProcessingResidentEntityID As Integer = 0
    ''' <summary>
    ''' Filled once in ReportStart. GroupHeader1_Format looks up the sale user here.
    ''' </summary>
    Private _Users As New UserList
    ''' <summary>
    ''' Pages printed so far in the current receipt, counted by PageFooter_Format.
    ''' </summary>
    Private _iPageNumber As Long = 0

    ''' <summary>
    ''' Declared WithEvents so that the Format and AfterPrint handlers below can attach to these
    ''' sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblProductHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPHSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQtyHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPHDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPHName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPHLocation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPHReference As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblGroupHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPickedHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblProductHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQtyHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblGroupHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPickedHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private barOrderIdentifier As GrapeCity.ActiveReports.SectionReportModel.Barcode = Nothing
    Private lblHandheldReceipt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSaleUser As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblProductLocationHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPicked As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblShipAsterisk As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblGroup As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtLineMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private linePicked As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBalanceAfter As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblStartBalanceLBL As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBalanceBefore As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblEndBalanceLBL As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSeparateShip As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSubtotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTaxLBL As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotal1LBL As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lineTotal As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtAuthorize As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing

    ''' <summary>
    ''' The document name is set only after InitializeComponent has built the sections and controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.Document.Name = "Resident Invoice Receipts"
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVResReceiptHandheld))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPHSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPHDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPHName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPHLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPHReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPickedHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPickedHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.barOrderIdentifier = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.lblHandheldReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSaleUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductLocationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPicked = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblShipAsterisk = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroup = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtLineMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.linePicked = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceAfter = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStartBalanceLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceBefore = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndBalanceLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSeparateShip = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal1LBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineTotal = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAuthorize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPHSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPHDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPHName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPHLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPHReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPickedHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPickedHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHandheldReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSaleUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductLocationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPicked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShipAsterisk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLineMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartBalanceLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceBefore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndBalanceLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeparateShip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1LBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuthorize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPicked, Me.txtProduct, Me.lblCode, Me.lblQty, Me.lblPrice, Me.lblExtendedPrice, Me.lblShipAsterisk, Me.lblGroup, Me.txtLineMessage, Me.Line4, Me.linePicked})
        Me.Detail.Height = 0.5!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label22})
        Me.ReportHeader.Height = 0.4583333!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label27, Me.lblProductHDR1, Me.Label29, Me.lblPHSiteName, Me.lblQtyHDR1, Me.Label32, Me.lblPHDate, Me.lblPHName, Me.Line5, Me.lblPHLocation, Me.lblPHReference, Me.lblGroupHDR1, Me.lblPickedHDR1, Me.Line6})
        Me.PageHeader.Height = 1.208333!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtPageCount})
        Me.PageFooter.Height = 0.21875!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label6, Me.lblProductHDR, Me.Label9, Me.Line2, Me.lblSiteName, Me.lblQtyHDR, Me.Label11, Me.lblDate, Me.lblName, Me.Line3, Me.lblLocation, Me.lblReference, Me.lblGroupHDR, Me.lblPickedHDR, Me.barOrderIdentifier, Me.lblHandheldReceipt, Me.lblSaleUser, Me.lblProductLocationHDR})
        Me.GroupHeader1.DataField = "HandheldReceipt"
        Me.GroupHeader1.Height = 1.427083!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotal, Me.lblTotalLBL, Me.lblBalanceAfter, Me.lblStartBalanceLBL, Me.lblBalanceBefore, Me.lblEndBalanceLBL, Me.lblSeparateShip, Me.Label23, Me.Label24, Me.Label39, Me.lblTotalQty, Me.Label40, Me.lblSubtotalLBL, Me.lblSubtotal, Me.lblTaxLBL, Me.lblTax, Me.lblTotal1LBL, Me.lblTotal1, Me.lineTotal, Me.txtAuthorize, Me.txtDisclaimer})
        Me.GroupFooter1.Height = 1.5!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'Label22
        '
        Me.Label22.Height = 0.3125!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.0625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 15.75pt; text-align: left; white-space: nowrap"
        Me.Label22.Text = "No Resident Receipts for this Invoice"
        Me.Label22.Top = 0.125!
        Me.Label22.Width = 4.8125!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.0625!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "text-align: right"
        Me.Label27.Text = "Code"
        Me.Label27.Top = 0.9375!
        Me.Label27.Width = 0.5!
        '
        'lblProductHDR1
        '
        Me.lblProductHDR1.Height = 0.2!
        Me.lblProductHDR1.HyperLink = Nothing
        Me.lblProductHDR1.Left = 2.6875!
        Me.lblProductHDR1.Name = "lblProductHDR1"
        Me.lblProductHDR1.Style = ""
        Me.lblProductHDR1.Text = "Product"
        Me.lblProductHDR1.Top = 0.9375!
        Me.lblProductHDR1.Width = 0.75!
        '
        'Label29
        '
        Me.Label29.Height = 0.1875!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 6.875!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "text-align: right"
        Me.Label29.Text = "Ext"
        Me.Label29.Top = 0.9375!
        Me.Label29.Width = 0.5!
        '
        'lblPHSiteName
        '
        Me.lblPHSiteName.Height = 0.25!
        Me.lblPHSiteName.HyperLink = Nothing
        Me.lblPHSiteName.Left = 0.0625!
        Me.lblPHSiteName.Name = "lblPHSiteName"
        Me.lblPHSiteName.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblPHSiteName.Text = "COUNTY JAIL"
        Me.lblPHSiteName.Top = 0.625!
        Me.lblPHSiteName.Width = 2.8125!
        '
        'lblQtyHDR1
        '
        Me.lblQtyHDR1.Height = 0.2!
        Me.lblQtyHDR1.HyperLink = Nothing
        Me.lblQtyHDR1.Left = 2.25!
        Me.lblQtyHDR1.Name = "lblQtyHDR1"
        Me.lblQtyHDR1.Style = "text-align: center"
        Me.lblQtyHDR1.Text = "Qty"
        Me.lblQtyHDR1.Top = 0.9375!
        Me.lblQtyHDR1.Width = 0.375!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 6.5!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right"
        Me.Label32.Text = "Price"
        Me.Label32.Top = 0.9375!
        Me.Label32.Width = 0.4375!
        '
        'lblPHDate
        '
        Me.lblPHDate.Height = 0.25!
        Me.lblPHDate.HyperLink = Nothing
        Me.lblPHDate.Left = 2.875!
        Me.lblPHDate.Name = "lblPHDate"
        Me.lblPHDate.Style = "font-size: 12pt; text-align: center; white-space: nowrap"
        Me.lblPHDate.Text = "Date"
        Me.lblPHDate.Top = 0.625!
        Me.lblPHDate.Width = 0.9375!
        '
        'lblPHName
        '
        Me.lblPHName.Height = 0.3125!
        Me.lblPHName.HyperLink = Nothing
        Me.lblPHName.Left = 0.0625!
        Me.lblPHName.Name = "lblPHName"
        Me.lblPHName.Style = "font-size: 15.75pt; text-align: left; white-space: nowrap"
        Me.lblPHName.Text = "Inmate, John Doe"
        Me.lblPHName.Top = 0.0625!
        Me.lblPHName.Width = 4.8125!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.9375!
        Me.Line5.Width = 7.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 7.375!
        Me.Line5.Y1 = 0.9375!
        Me.Line5.Y2 = 0.9375!
        '
        'lblPHLocation
        '
        Me.lblPHLocation.Height = 0.25!
        Me.lblPHLocation.HyperLink = Nothing
        Me.lblPHLocation.Left = 0.0625!
        Me.lblPHLocation.Name = "lblPHLocation"
        Me.lblPHLocation.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblPHLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblPHLocation.Top = 0.375!
        Me.lblPHLocation.Width = 4.8125!
        '
        'lblPHReference
        '
        Me.lblPHReference.Height = 0.25!
        Me.lblPHReference.HyperLink = Nothing
        Me.lblPHReference.Left = 3.8125!
        Me.lblPHReference.Name = "lblPHReference"
        Me.lblPHReference.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblPHReference.Text = "Reference"
        Me.lblPHReference.Top = 0.625!
        Me.lblPHReference.Width = 1.0625!
        '
        'lblGroupHDR1
        '
        Me.lblGroupHDR1.Height = 0.2!
        Me.lblGroupHDR1.HyperLink = Nothing
        Me.lblGroupHDR1.Left = 0.625!
        Me.lblGroupHDR1.Name = "lblGroupHDR1"
        Me.lblGroupHDR1.Style = "text-align: left"
        Me.lblGroupHDR1.Text = "Group"
        Me.lblGroupHDR1.Top = 0.9375!
        Me.lblGroupHDR1.Width = 0.5!
        '
        'lblPickedHDR1
        '
        Me.lblPickedHDR1.Height = 0.2!
        Me.lblPickedHDR1.HyperLink = Nothing
        Me.lblPickedHDR1.Left = 1.8125!
        Me.lblPickedHDR1.Name = "lblPickedHDR1"
        Me.lblPickedHDR1.Style = "text-align: center"
        Me.lblPickedHDR1.Text = "Picked"
        Me.lblPickedHDR1.Top = 0.9375!
        Me.lblPickedHDR1.Width = 0.4583335!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.125!
        Me.Line6.Width = 7.3125!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 7.375!
        Me.Line6.Y1 = 1.125!
        Me.Line6.Y2 = 1.125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 1.1875!
        Me.Label6.Width = 0.5!
        '
        'lblProductHDR
        '
        Me.lblProductHDR.Height = 0.2!
        Me.lblProductHDR.HyperLink = Nothing
        Me.lblProductHDR.Left = 2.6875!
        Me.lblProductHDR.Name = "lblProductHDR"
        Me.lblProductHDR.Style = ""
        Me.lblProductHDR.Text = "Product"
        Me.lblProductHDR.Top = 1.1875!
        Me.lblProductHDR.Width = 0.75!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Ext"
        Me.Label9.Top = 1.1875!
        Me.Label9.Width = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.375!
        Me.Line2.Width = 7.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 7.375!
        Me.Line2.Y1 = 1.375!
        Me.Line2.Y2 = 1.375!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.25!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.0625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblSiteName.Text = "COUNTY JAIL"
        Me.lblSiteName.Top = 0.625!
        Me.lblSiteName.Width = 2.8125!
        '
        'lblQtyHDR
        '
        Me.lblQtyHDR.Height = 0.2!
        Me.lblQtyHDR.HyperLink = Nothing
        Me.lblQtyHDR.Left = 2.25!
        Me.lblQtyHDR.Name = "lblQtyHDR"
        Me.lblQtyHDR.Style = "text-align: center"
        Me.lblQtyHDR.Text = "Qty"
        Me.lblQtyHDR.Top = 1.1875!
        Me.lblQtyHDR.Width = 0.375!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 6.5!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 1.1875!
        Me.Label11.Width = 0.4375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.25!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 2.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.625!
        Me.lblDate.Width = 2.0!
        '
        'lblName
        '
        Me.lblName.Height = 0.3125!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 15.75pt; text-align: left; white-space: nowrap"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.0625!
        Me.lblName.Width = 4.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.1875!
        Me.Line3.Width = 7.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 7.375!
        Me.Line3.Y1 = 1.1875!
        Me.Line3.Y2 = 1.1875!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.25!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 0.375!
        Me.lblLocation.Width = 4.8125!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 4.875!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 0.875!
        Me.lblReference.Width = 1.25!
        '
        'lblGroupHDR
        '
        Me.lblGroupHDR.Height = 0.2!
        Me.lblGroupHDR.HyperLink = Nothing
        Me.lblGroupHDR.Left = 0.625!
        Me.lblGroupHDR.Name = "lblGroupHDR"
        Me.lblGroupHDR.Style = "text-align: left"
        Me.lblGroupHDR.Text = "Group"
        Me.lblGroupHDR.Top = 1.1875!
        Me.lblGroupHDR.Width = 0.5!
        '
        'lblPickedHDR
        '
        Me.lblPickedHDR.Height = 0.2!
        Me.lblPickedHDR.HyperLink = Nothing
        Me.lblPickedHDR.Left = 1.8125!
        Me.lblPickedHDR.Name = "lblPickedHDR"
        Me.lblPickedHDR.Style = "text-align: center"
        Me.lblPickedHDR.Text = "Picked"
        Me.lblPickedHDR.Top = 1.1875!
        Me.lblPickedHDR.Width = 0.4583335!
        '
        'barOrderIdentifier
        '
        Me.barOrderIdentifier.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barOrderIdentifier.Height = 0.625!
        Me.barOrderIdentifier.Left = 5.0!
        Me.barOrderIdentifier.Name = "barOrderIdentifier"
        Me.barOrderIdentifier.Text = "12345123456789123456"
        Me.barOrderIdentifier.Top = 0.0625!
        Me.barOrderIdentifier.Width = 2.375!
        '
        'lblHandheldReceipt
        '
        Me.lblHandheldReceipt.Height = 0.25!
        Me.lblHandheldReceipt.HyperLink = Nothing
        Me.lblHandheldReceipt.Left = 0.0625!
        Me.lblHandheldReceipt.Name = "lblHandheldReceipt"
        Me.lblHandheldReceipt.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblHandheldReceipt.Text = "Receipt"
        Me.lblHandheldReceipt.Top = 0.875!
        Me.lblHandheldReceipt.Width = 2.75!
        '
        'lblSaleUser
        '
        Me.lblSaleUser.Height = 0.25!
        Me.lblSaleUser.HyperLink = Nothing
        Me.lblSaleUser.Left = 2.8125!
        Me.lblSaleUser.Name = "lblSaleUser"
        Me.lblSaleUser.Style = "font-size: 12pt; text-align: center; white-space: nowrap"
        Me.lblSaleUser.Text = "User"
        Me.lblSaleUser.Top = 0.875!
        Me.lblSaleUser.Width = 2.0625!
        '
        'lblProductLocationHDR
        '
        Me.lblProductLocationHDR.Height = 0.2!
        Me.lblProductLocationHDR.HyperLink = Nothing
        Me.lblProductLocationHDR.Left = 0.625!
        Me.lblProductLocationHDR.Name = "lblProductLocationHDR"
        Me.lblProductLocationHDR.Style = "text-align: right"
        Me.lblProductLocationHDR.Text = "Location"
        Me.lblProductLocationHDR.Top = 1.1875!
        Me.lblProductLocationHDR.Visible = False
        Me.lblProductLocationHDR.Width = 0.5625!
        '
        'lblPicked
        '
        Me.lblPicked.Height = 0.2625!
        Me.lblPicked.HyperLink = Nothing
        Me.lblPicked.Left = 1.8125!
        Me.lblPicked.Name = "lblPicked"
        Me.lblPicked.Style = "text-align: center; vertical-align: bottom"
        Me.lblPicked.Text = ""
        Me.lblPicked.Top = 0.0!
        Me.lblPicked.Width = 0.4583335!
        '
        'txtProduct
        '
        Me.txtProduct.Height = 0.25!
        Me.txtProduct.Left = 2.698417!
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Style = "font-family: Arial; font-size: 14.25pt; vertical-align: middle; white-space: inhe" &
    "rit; ddo-char-set: 0"
        Me.txtProduct.Text = "Description (Spanish)"
        Me.txtProduct.Top = 0.0!
        Me.txtProduct.Width = 3.801583!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.25!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle; " &
    "white-space: nowrap; ddo-char-set: 1"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.25!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.25!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "font-size: 14.25pt; text-align: center; vertical-align: middle; white-space: nowra" &
    "p"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.375!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.25!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 6.510417!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblPrice.Text = "999.99"
        Me.lblPrice.Top = 0.0!
        Me.lblPrice.Width = 0.4375!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.25!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 6.947917!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblExtendedPrice.Text = "999.99"
        Me.lblExtendedPrice.Top = 0.0!
        Me.lblExtendedPrice.Width = 0.4375!
        '
        'lblShipAsterisk
        '
        Me.lblShipAsterisk.Height = 0.25!
        Me.lblShipAsterisk.HyperLink = Nothing
        Me.lblShipAsterisk.Left = 1.927083!
        Me.lblShipAsterisk.Name = "lblShipAsterisk"
        Me.lblShipAsterisk.Style = "font-size: 20.25pt; font-weight: bold; text-align: center; vertical-align: middle" &
    "; white-space: nowrap"
        Me.lblShipAsterisk.Text = "*"
        Me.lblShipAsterisk.Top = 0.0!
        Me.lblShipAsterisk.Visible = False
        Me.lblShipAsterisk.Width = 0.1770834!
        '
        'lblGroup
        '
        Me.lblGroup.Height = 0.25!
        Me.lblGroup.HyperLink = Nothing
        Me.lblGroup.Left = 0.625!
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Style = "font-size: 12pt; text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblGroup.Text = "Group"
        Me.lblGroup.Top = 0.0!
        Me.lblGroup.Width = 1.1875!
        '
        'txtLineMessage
        '
        Me.txtLineMessage.CanShrink = True
        Me.txtLineMessage.Height = 0.1875!
        Me.txtLineMessage.Left = 2.6875!
        Me.txtLineMessage.Name = "txtLineMessage"
        Me.txtLineMessage.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " white-space: inherit; ddo-char-set: 0"
        Me.txtLineMessage.Text = "Line Message"
        Me.txtLineMessage.Top = 0.25!
        Me.txtLineMessage.Width = 3.8125!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.4375!
        Me.Line4.Width = 7.3125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 7.375!
        Me.Line4.Y1 = 0.4375!
        Me.Line4.Y2 = 0.4375!
        '
        'linePicked
        '
        Me.linePicked.Height = 0.0!
        Me.linePicked.Left = 1.8125!
        Me.linePicked.LineWeight = 1.0!
        Me.linePicked.Name = "linePicked"
        Me.linePicked.Top = 0.25!
        Me.linePicked.Width = 0.4375!
        Me.linePicked.X1 = 1.8125!
        Me.linePicked.X2 = 2.25!
        Me.linePicked.Y1 = 0.25!
        Me.linePicked.Y2 = 0.25!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 6.5!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.5!
        Me.lblTotal.Width = 0.875!
        '
        'lblTotalLBL
        '
        Me.lblTotalLBL.Height = 0.2!
        Me.lblTotalLBL.HyperLink = Nothing
        Me.lblTotalLBL.Left = 5.1875!
        Me.lblTotalLBL.Name = "lblTotalLBL"
        Me.lblTotalLBL.Style = "text-align: right"
        Me.lblTotalLBL.Text = "Total Purchase:"
        Me.lblTotalLBL.Top = 0.5!
        Me.lblTotalLBL.Width = 1.3125!
        '
        'lblBalanceAfter
        '
        Me.lblBalanceAfter.Height = 0.2!
        Me.lblBalanceAfter.HyperLink = Nothing
        Me.lblBalanceAfter.Left = 6.625!
        Me.lblBalanceAfter.Name = "lblBalanceAfter"
        Me.lblBalanceAfter.Style = "text-align: right; white-space: nowrap"
        Me.lblBalanceAfter.Text = "BalAfter"
        Me.lblBalanceAfter.Top = 0.6875!
        Me.lblBalanceAfter.Width = 0.75!
        '
        'lblStartBalanceLBL
        '
        Me.lblStartBalanceLBL.Height = 0.2!
        Me.lblStartBalanceLBL.HyperLink = Nothing
        Me.lblStartBalanceLBL.Left = 4.9375!
        Me.lblStartBalanceLBL.Name = "lblStartBalanceLBL"
        Me.lblStartBalanceLBL.Style = "text-align: right; white-space: nowrap"
        Me.lblStartBalanceLBL.Text = "Start Balance:"
        Me.lblStartBalanceLBL.Top = 0.3125!
        Me.lblStartBalanceLBL.Width = 1.5625!
        '
        'lblBalanceBefore
        '
        Me.lblBalanceBefore.Height = 0.2!
        Me.lblBalanceBefore.HyperLink = Nothing
        Me.lblBalanceBefore.Left = 6.625!
        Me.lblBalanceBefore.Name = "lblBalanceBefore"
        Me.lblBalanceBefore.Style = "text-align: right; white-space: nowrap"
        Me.lblBalanceBefore.Text = "BalAfter"
        Me.lblBalanceBefore.Top = 0.3125!
        Me.lblBalanceBefore.Width = 0.75!
        '
        'lblEndBalanceLBL
        '
        Me.lblEndBalanceLBL.Height = 0.2!
        Me.lblEndBalanceLBL.HyperLink = Nothing
        Me.lblEndBalanceLBL.Left = 5.125!
        Me.lblEndBalanceLBL.Name = "lblEndBalanceLBL"
        Me.lblEndBalanceLBL.Style = "text-align: right; white-space: nowrap"
        Me.lblEndBalanceLBL.Text = "End Balance:"
        Me.lblEndBalanceLBL.Top = 0.6875!
        Me.lblEndBalanceLBL.Width = 1.375!
        '
        'lblSeparateShip
        '
        Me.lblSeparateShip.Height = 0.2!
        Me.lblSeparateShip.HyperLink = Nothing
        Me.lblSeparateShip.Left = 1.375!
        Me.lblSeparateShip.Name = "lblSeparateShip"
        Me.lblSeparateShip.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblSeparateShip.Text = "*  Shipped separately."
        Me.lblSeparateShip.Top = 0.0!
        Me.lblSeparateShip.Visible = False
        Me.lblSeparateShip.Width = 1.8125!
        '
        'Label23
        '
        Me.Label23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: left"
        Me.Label23.Text = "Delivered By:"
        Me.Label23.Top = 0.5625!
        Me.Label23.Width = 3.0!
        '
        'Label24
        '
        Me.Label24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 3.125!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: left"
        Me.Label24.Text = "Date:"
        Me.Label24.Top = 0.5625!
        Me.Label24.Width = 1.5!
        '
        'Label39
        '
        Me.Label39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Height = 0.2!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 0.0625!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "text-align: left"
        Me.Label39.Text = "Resident:"
        Me.Label39.Top = 1.0!
        Me.Label39.Width = 3.3125!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Height = 0.25!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 0.0625!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle; " &
    "white-space: nowrap; ddo-char-set: 1"
        Me.lblTotalQty.Text = "Code"
        Me.lblTotalQty.Top = 0.1875!
        Me.lblTotalQty.Width = 0.3854167!
        '
        'Label40
        '
        Me.Label40.Height = 0.25!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 0.5!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 12pt; font-weight: normal; text-align: left; vertical-align: middle; w" &
    "hite-space: nowrap; ddo-char-set: 1"
        Me.Label40.Text = "items"
        Me.Label40.Top = 0.1875!
        Me.Label40.Width = 0.6875!
        '
        'lblSubtotalLBL
        '
        Me.lblSubtotalLBL.Height = 0.2!
        Me.lblSubtotalLBL.HyperLink = Nothing
        Me.lblSubtotalLBL.Left = 2.6875!
        Me.lblSubtotalLBL.Name = "lblSubtotalLBL"
        Me.lblSubtotalLBL.Style = "text-align: right"
        Me.lblSubtotalLBL.Text = "SubTotal:"
        Me.lblSubtotalLBL.Top = 0.0!
        Me.lblSubtotalLBL.Width = 1.4375!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 4.125!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "$9999.99"
        Me.lblSubtotal.Top = 0.0!
        Me.lblSubtotal.Width = 0.625!
        '
        'lblTaxLBL
        '
        Me.lblTaxLBL.Height = 0.2!
        Me.lblTaxLBL.HyperLink = Nothing
        Me.lblTaxLBL.Left = 4.75!
        Me.lblTaxLBL.Name = "lblTaxLBL"
        Me.lblTaxLBL.Style = "text-align: right"
        Me.lblTaxLBL.Text = "Tax:"
        Me.lblTaxLBL.Top = 0.0!
        Me.lblTaxLBL.Width = 0.625!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 5.375!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTax.Text = "$9999.99"
        Me.lblTax.Top = 0.0!
        Me.lblTax.Width = 0.625!
        '
        'lblTotal1LBL
        '
        Me.lblTotal1LBL.Height = 0.2!
        Me.lblTotal1LBL.HyperLink = Nothing
        Me.lblTotal1LBL.Left = 6.0!
        Me.lblTotal1LBL.Name = "lblTotal1LBL"
        Me.lblTotal1LBL.Style = "text-align: right"
        Me.lblTotal1LBL.Text = "Total:"
        Me.lblTotal1LBL.Top = 0.0!
        Me.lblTotal1LBL.Width = 0.75!
        '
        'lblTotal1
        '
        Me.lblTotal1.Height = 0.2!
        Me.lblTotal1.HyperLink = Nothing
        Me.lblTotal1.Left = 6.75!
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal1.Text = "$9999.99"
        Me.lblTotal1.Top = 0.0!
        Me.lblTotal1.Width = 0.625!
        '
        'lineTotal
        '
        Me.lineTotal.Height = 0.0!
        Me.lineTotal.Left = 2.6875!
        Me.lineTotal.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lineTotal.LineWeight = 1.0!
        Me.lineTotal.Name = "lineTotal"
        Me.lineTotal.Top = 0.1875!
        Me.lineTotal.Width = 4.6875!
        Me.lineTotal.X1 = 2.6875!
        Me.lineTotal.X2 = 7.375!
        Me.lineTotal.Y1 = 0.1875!
        Me.lineTotal.Y2 = 0.1875!
        '
        'txtAuthorize
        '
        Me.txtAuthorize.Height = 0.2!
        Me.txtAuthorize.Left = 3.438!
        Me.txtAuthorize.Name = "txtAuthorize"
        Me.txtAuthorize.Text = "By signing, I authorize the deduction of funds from my account."
        Me.txtAuthorize.Top = 1.0!
        Me.txtAuthorize.Width = 3.938!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.0625!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: inherit; d" &
    "do-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 1.25!
        Me.txtDisclaimer.Width = 7.3125!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 3.229167!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 3.916667!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryGroup = "GroupHeader1"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0!
        Me.txtPageCount.Width = 0.3125!
        '
        'rptINVResReceiptHandheld
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.25!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.25!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
            "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHDR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPHSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHDR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPHDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPHName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPHLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPHReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupHDR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPickedHDR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPickedHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHandheldReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSaleUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductLocationHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPicked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShipAsterisk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartBalanceLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceBefore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndBalanceLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeparateShip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1LBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthorize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#Region "Properties"
    ''' <summary>
    ''' Setting the list also takes its enumerator, so it must be assigned before the report runs.
    ''' Assigning it again restarts from the first resident.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal value As FinancialEntityList)
            _Residents = value
            ' A Nothing value fails here, because GetEnumerator is called on it at once.
            _ResidentEnumerator = _Residents.GetEnumerator()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Fills one detail row from the _InvoiceDetail that FetchData has just set and adds that row
    ''' to the receipt totals.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim intQty As Integer
        If _Resident IsNot Nothing Then
            If _InvoiceDetail IsNot Nothing Then
                lblCode.Text = _InvoiceDetail.ProductOrderCode
                ' The product's descriptions and group are read without a Nothing check, so each
                ' line's ProductID has to be present in AllProducts.
                Dim prod As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _InvoiceDetail.ProductID)
                'Combine with Spanish description if one exists
                If (prod.ShortDescriptionSpanish.Trim.Length > 0) And (prod.ShortDescriptionSpanish.Trim.ToUpper <> prod.ShortDescription.Trim.ToUpper) Then
                    ' Example: Soap with the Spanish text Jabón prints "Soap (Jabón)". A Spanish
                    ' text that equals the English one apart from case or outer spaces prints only
                    ' "Soap".
                    txtProduct.Text = prod.ShortDescription.Trim + " (" + prod.ShortDescriptionSpanish.Trim + ")"
                Else
                    txtProduct.Text = prod.ShortDescription.Trim
                End If
                If _InvoiceDetail.CreditInvoiceID > 0 Then
                    ' The last credit invoice looked up is kept, so consecutive lines with the
                    ' same CreditInvoiceID reach the database only once.
                    If _CreditInvoice.InvoiceID = _InvoiceDetail.CreditInvoiceID Then
                        'Already set.  No need to set again.
                    Else
                        ' Refills the reused list from the database by the line's CreditInvoiceID.
                        _CreditInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceDetail.CreditInvoiceID)
                        If _CreditInvoiceList.Count > 0 Then
                            _CreditInvoice = _CreditInvoiceList(0)
                        Else
                            ' Replaced so that an earlier credit invoice is not reused for an ID
                            ' that was not found.
                            _CreditInvoice = New Invoice()
                        End If
                    End If
                    If _CreditInvoice.InvoiceID > 0 Then
                        ' The credit note goes on a new line of the product text box, after the
                        ' description.
                        txtProduct.Text += vbCrLf & "Credit from " & _CreditInvoice.DateFinalized.ToShortDateString & " REF: " & _CreditInvoice.Reference
                    End If
                End If
                ' The integer quantity is converted to text implicitly.
                lblQty.Text = _InvoiceDetail.QtyShipped
                lblPrice.Text = MoneyFormatShort(_InvoiceDetail.ResidentPrice)
                ' Example: price 150 and quantity 2 pass 300 to MoneyFormatShort.
                lblExtendedPrice.Text = MoneyFormatShort(_InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyShipped)
                If prod.Group Is Nothing Then
                    ' Each branch sets the text because the same Detail controls are reused for
                    ' every row. Without this, a row would keep the previous row's value.
                    lblGroup.Text = ""
                Else
                    lblGroup.Text = prod.Group.Name
                End If
                ' Lines with nothing shipped are marked in the Picked column.
                If _InvoiceDetail.QtyShipped = 0 Then
                    lblPicked.Text = "*****"
                Else
                    lblPicked.Text = ""
                End If

                ' Example: 5 ordered and 3 shipped prints " : 2 not filled". Over-shipped or fully
                ' shipped lines print no message.
                intQty = _InvoiceDetail.QtyOrdered - _InvoiceDetail.QtyShipped
                If intQty > 0 Then
                    ' ActiveReport LineMessage is TextBox instead of Label control
                    txtLineMessage.Text = _InvoiceDetail.LineMessage & " : " & intQty & " not filled"
                Else
                    ' Cleared for the same reason as the group and picked columns: the control is
                    ' reused from row to row.
                    txtLineMessage.Text = ""
                End If

                ' These totals build up across the detail rows of one receipt. GroupFooter1_Format
                ' prints them and only then resets them to zero. Resetting before printing would
                ' show zeros.
                _GroupQtyShipped += _InvoiceDetail.QtyShipped
                ' Overwritten, not summed. The footer takes the last line's BalanceAfter as the
                ' balance after the whole receipt.
                _GroupBalanceAfter = _InvoiceDetail.BalanceAfter
                ' Non-indigent invoices take the amounts stored on each line. Indigent ones
                ' rebuild the amounts from quantity, price and tax rate below.
                If Invoice.IsIndigent = False Then
                    _GroupSubtotal += _InvoiceDetail.SubTotalAmount
                    ' Example: line tax amounts of 10, 5, 0 and 0 add 15 to the receipt's taxes.
                    _GroupTaxes += _InvoiceDetail.TaxAmount + _InvoiceDetail.TaxAmount2 + _InvoiceDetail.TaxAmount3 + _InvoiceDetail.TaxAmount4
                    _GroupTotal += _InvoiceDetail.TotalAmount
                Else
                    'Indigent:  Need to add in taxes due to TaxFree = True
                    _GroupSubtotal += _InvoiceDetail.QtyShipped * _InvoiceDetail.ResidentPrice
                    'Rounding changed to accounting.
                    _GroupTaxes += modGeneral.MoneyRounding(_InvoiceDetail.QtyShipped * _InvoiceDetail.ResidentPrice * _InvoiceDetail.TaxRatePercent)
                    ' Example: quantity 2, price 150 and rate 0.08 add 300 to the subtotal, 24 to
                    ' the taxes and 324 to the total.
                    _GroupTotal += modGeneral.MoneyRounding(_InvoiceDetail.QtyShipped * _InvoiceDetail.ResidentPrice + _InvoiceDetail.QtyShipped * _InvoiceDetail.ResidentPrice * _InvoiceDetail.TaxRatePercent)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once per detail row. The first call starts the first resident. When a resident's
    ''' lines run out, residents with no lines are skipped until one has lines, and EOF is set when
    ''' none are left.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Only the first call takes this branch. An empty resident list ends the report at once
        ' with no rows.
        If _InvoiceDetailEnumerator Is Nothing Then
            If _ResidentEnumerator.MoveNext Then
                _Resident = _ResidentEnumerator.Current
            Else
                eArgs.EOF = True
                Exit Sub
            End If
            ' Handheld invoices sort by receipt number first, so each receipt's lines arrive
            ' together and the group breaks once per receipt.
            If Invoice.IsHandheld Then
                InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "HHReceiptNumber ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            Else
                InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "ProductOrderCode ASC", DataViewRowState.CurrentRows)
            End If
            ' If this first resident has no lines, the MoveNext below returns False and the search
            ' loop moves on to the next resident.
            _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator()
        End If
        ' The usual case: the next line of the current resident.
        If _InvoiceDetailEnumerator IsNot Nothing AndAlso _InvoiceDetailEnumerator.MoveNext Then
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        Else
            'Get something out of the InvoiceDetails
            Dim bFoundRecord As Boolean = False
            ' Keeps advancing until it finds a resident whose filtered list is not empty, or until
            ' the residents run out.
            While bFoundRecord = False
                If _ResidentEnumerator.MoveNext Then
                    _Resident = _ResidentEnumerator.Current
                    ' This filter always sorts by HHReceiptNumber and then ProductOrderCode,
                    ' whatever IsHandheld is.
                    InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "HHReceiptNumber ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
                    If InvoiceDetails.Count > 0 Then
                        bFoundRecord = True
                    End If
                Else
                    eArgs.EOF = True
                    bFoundRecord = True
                    Exit Sub
                End If
            End While
            _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator()
            ' The filtered list has at least one row here, so the first MoveNext yields a row.
            _InvoiceDetailEnumerator.MoveNext()
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        End If
        ' Reporting that a row exists makes the report format the Detail section for it, plus a
        ' group header when the receipt number has changed.
        eArgs.EOF = False
        ' GroupHeader1 groups on HandheldReceipt, so a new receipt, with its own header, totals
        ' and page break, starts whenever HHReceiptNumber changes between rows. Both fields must
        ' first be added in DataInitialize.
        Me.Fields("EntityID").Value = _InvoiceDetail.OrderEntityID
        Me.Fields("HandheldReceipt").Value = _InvoiceDetail.HHReceiptNumber
    End Sub

    ''' <summary>
    ''' Prints the totals that Detail_Format built for the receipt that just ended, then zeroes them
    ''' for the next receipt.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Total Purchase shows _GroupTotal, the same figure as Total in the tax block.
        lblTotal.Text = MoneyFormat(_GroupTotal)
        ' The custom label replaces "Tax:" only when enabled. Otherwise the designer text stays.
        If Globals.GlobalSettings.UserOptions.UseCustomTaxLabel = True Then
            ' Example: a custom label of VAT prints "VAT:".
            lblTaxLBL.Text = Globals.GlobalSettings.UserOptions.CustomTaxLabel & ":"
        End If
        lblTotalQty.Text = _GroupQtyShipped

        ' The subtotal, tax and total block appears only when the receipt has tax. Total Purchase
        ' is always shown.
        If _GroupTaxes <> 0 Then
            lblSubtotal.Visible = True
            lblTax.Visible = True
            lblTotal1.Visible = True
            lineTotal.Visible = True
            lblTaxLBL.Visible = True
            lblTotal1LBL.Visible = True
            lblSubtotalLBL.Visible = True
            lblSubtotal.Text = MoneyFormat(_GroupSubtotal)
            lblTax.Text = MoneyFormat(_GroupTaxes)
            lblTotal1.Text = MoneyFormat(_GroupTotal)
        Else
            lblSubtotal.Visible = False
            lblTax.Visible = False
            lblTotal1.Visible = False
            lineTotal.Visible = False
            lblTaxLBL.Visible = False
            lblTotal1LBL.Visible = False
            lblSubtotalLBL.Visible = False
        End If

        ' The start balance appears only for non-indigent invoices with
        ' ShowCommissaryReceiptBalance on. The end balance below appears only when that setting is
        ' off.
        If Invoice.IsIndigent = False And Globals.GlobalSettings.UserOptions.ShowCommissaryReceiptBalance Then
            lblBalanceBefore.Visible = True
            lblStartBalanceLBL.Visible = True
            ' The start balance is worked back from the end balance. Example: balance after 1250
            ' and total 750 print as a start balance of 2000.
            lblBalanceBefore.Text = MoneyFormat(_GroupBalanceAfter + _GroupTotal)
        Else
            lblBalanceBefore.Visible = False
            lblStartBalanceLBL.Visible = False
        End If

        ' With ShowCommissaryReceiptBalance off, the end balance shows for indigent and
        ' non-indigent invoices alike.
        If Globals.GlobalSettings.UserOptions.ShowCommissaryReceiptBalance = False Then
            lblBalanceAfter.Visible = True
            lblEndBalanceLBL.Visible = True
            lblBalanceAfter.Text = MoneyFormat(_GroupBalanceAfter)
        Else
            lblEndBalanceLBL.Visible = False
            lblBalanceAfter.Visible = False
        End If

        ' Resetting only after every label is filled lets each receipt's totals start from zero
        ' without blanking the footer that is printing.
        _GroupTotal = 0
        _GroupSubtotal = 0
        _GroupTaxes = 0
        _GroupQtyShipped = 0
        _GroupBalanceAfter = 0

        ' The disclaimer is read from the user options on each receipt footer.
        txtDisclaimer.Text = Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer
        ' A blank disclaimer hides the text box so that it prints nothing.
        If Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer.Length > 0 Then
            txtDisclaimer.Visible = True
        Else
            txtDisclaimer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Declares the two unbound fields that FetchData fills for every row. GroupHeader1 groups on
    ''' HandheldReceipt, and both headers read EntityID.
    ''' </summary>
    Private Sub rptINVProductList_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("EntityID")
        Me.Fields.Add("HandheldReceipt")
    End Sub

    Private Sub rptINVResidentReceipt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Starts the page count at zero for a run. The group header also resets it for each
        ' receipt.
        _iPageNumber = 0
        ' Loads every user once for the "Sale By" lookups in the group header.
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        ' Column visibility and positions are settled here, before any section formats.
        CustomizeReport()
    End Sub

    ''' <summary>
    ''' Hides the product group and picked columns when the user options turn them off, closing each
    ''' gap with ShiftColumns. It also loads the authorize statement.
    ''' </summary>
    Private Sub CustomizeReport()
        Dim iColumnLeftsShiftAmount As Single

        ' Done at ReportStart so that the layout is fixed before the first section formats.
        If Globals.GlobalSettings.UserOptions.ReceiptOrdersShowProductGroup = False Then
            ' Both header copies are hidden: lblGroupHDR in the group header and lblGroupHDR1 in
            ' the page header.
            lblGroup.Visible = False
            lblGroupHDR.Visible = False
            lblGroupHDR1.Visible = False

            ' The columns to the right move left by the width of the hidden group column, 1.1875.
            ' If Picked is hidden as well, the two shifts add up to about 1.46875.
            iColumnLeftsShiftAmount = lblGroup.Width
            ShiftColumns(iColumnLeftsShiftAmount)
        End If

        If Globals.GlobalSettings.UserOptions.ReceiptOrdersShowPicked = False Then
            linePicked.Visible = False
            lblPicked.Visible = False
            lblPickedHDR.Visible = False
            lblPickedHDR1.Visible = False

            ' Picked is narrower once the asterisk takes its place, so the columns move only by
            ' the difference: 0.4583335 - 0.1770834 is about 0.28125.
            iColumnLeftsShiftAmount = lblPicked.Width - lblShipAsterisk.Width
            ShiftColumns(iColumnLeftsShiftAmount)
            ' This must come after ShiftColumns, which has already moved lblPicked. The asterisk
            ' then sits in the shifted Picked slot.
            lblShipAsterisk.Left = lblPicked.Left
        End If

        ' The authorize text in the footer comes from the user options on each run and replaces
        ' the designer text.
        txtAuthorize.Text = Globals.GlobalSettings.UserOptions.ReceiptAuthorizeStatement

    End Sub

    ''' <summary>
    ''' Moves every column right of Group left by ShiftAmount. The product and message boxes widen
    ''' by the same amount, so their right edges stay fixed. Example: 2.698417 + 3.801583 stays at
    ''' 6.5.
    ''' </summary>
    Private Sub ShiftColumns(ShiftAmount As Single)
        ' Code, Group, Price and Ext are never moved. The Picked, Qty and Product columns slide
        ' left, together with their page header and group header captions.
        lblShipAsterisk.Left = lblShipAsterisk.Left - ShiftAmount
        ' Both ends of the picked underline move, so its length of 0.4375 is kept.
        linePicked.X1 = linePicked.X1 - ShiftAmount
        linePicked.X2 = linePicked.X2 - ShiftAmount
        lblPicked.Left = lblPicked.Left - ShiftAmount
        lblPickedHDR.Left = lblPickedHDR.Left - ShiftAmount
        lblPickedHDR1.Left = lblPickedHDR1.Left - ShiftAmount
        lblQty.Left = lblQty.Left - ShiftAmount
        lblQtyHDR.Left = lblQtyHDR.Left - ShiftAmount
        lblQtyHDR1.Left = lblQtyHDR1.Left - ShiftAmount
        txtProduct.Left = txtProduct.Left - ShiftAmount
        txtProduct.Width = txtProduct.Width + ShiftAmount
        lblProductHDR.Left = lblProductHDR.Left - ShiftAmount
        lblProductHDR1.Left = lblProductHDR1.Left - ShiftAmount
        txtLineMessage.Left = txtLineMessage.Left - ShiftAmount
        txtLineMessage.Width = txtLineMessage.Width + ShiftAmount
    End Sub

    ''' <summary>
    ''' Pairs with the ActivateFilter calls in FetchData, so the filter does not stay on
    ''' InvoiceDetails after the run.
    ''' </summary>
    Private Sub rptINVResidentReceipt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        InvoiceDetails.DeactivateFilter()
    End Sub

    ''' <summary>
    ''' On a receipt's continuation pages, repeats the resident's name and location together with
    ''' the site, date and invoice reference.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' _ProcessingResident is set by the group header and cleared after the group footer
        ' prints. On a receipt's first page the page header formats before the group header, so it
        ' shows only on the receipt's later pages.
        If _ProcessingResident = False Then
            PageHeader.Visible = False
        Else
            PageHeader.Visible = True
            Dim iEntityID As Long
            ' With no residents, the name and location keep their previous or designer text, while
            ' the site, date and reference are still set.
            If Residents.Count > 0 Then
                Dim _Entity As FinancialEntity
                ' Uses the resident captured by the group header rather than the current field
                ' value.
                If _ProcessingResidentEntityID > 0 Then
                    _Entity = Me.Residents.Find(CLng(_ProcessingResidentEntityID))
                Else
                    ' Fallback for when no resident was captured: it reads the current row's
                    ' EntityID field.
                    iEntityID = CLng(Me.Fields("EntityID").Value)
                    _Entity = Me.Residents.Find(iEntityID)
                End If

                ' Example: UNIT 1, POD A, CELL 3 and an empty fourth part print "Location: UNIT 1
                ' POD A CELL 3" with a trailing space.
                lblPHLocation.Text = "Location: " & _Entity.Location1 & " " & _Entity.Location2 & " " & _Entity.Location3 & " " & _Entity.Location4
                lblPHName.Text = _Entity.ReceiptName
            End If
            lblPHSiteName.Text = Globals.GlobalSettings.Site.Name
            ' Uses the invoice's finalized date, whereas the group header prints the first detail
            ' line's date.
            lblPHDate.Text = Invoice.DateFinalized.ToShortDateString
            lblPHReference.Text = Invoice.Reference
        End If
    End Sub

    ''' <summary>
    ''' Fills the receipt header from the first row of each new HandheldReceipt value and records
    ''' the resident for the page header.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' The page counter restarts for each receipt. txtPageCount totals pages per GroupHeader1,
        ' so the footer reads "Page n of m" within one receipt.
        _iPageNumber = 0
        _ProcessingResident = True
        Dim iEntityID As Long
        ' Cleared first, so that with an empty Residents list the page header falls back to the
        ' EntityID field.
        _ProcessingResidentEntityID = 0

        If Residents.Count > 0 Then
            iEntityID = CLng(Me.Fields("EntityID").Value)
            Dim _Entity As FinancialEntity
            ' The result is used without a Nothing check, so the current row's resident has to be
            ' in Residents.
            _Entity = Me.Residents.Find(iEntityID)
            _ProcessingResidentEntityID = CInt(_Entity.EntityID)
            lblLocation.Text = "Location: " & _Entity.Location1 & " " & _Entity.Location2 & " " & _Entity.Location3 & " " & _Entity.Location4
            lblName.Text = _Entity.ReceiptName
            ' The invoice ID and the resident ID string are joined as text, not added. Example:
            ' 123 and "45" encode "12345".
            barOrderIdentifier.Text = Invoice.InvoiceID.ToString + _Entity.ResidentIDString
            lblSiteName.Text = Globals.GlobalSettings.Site.Name
            ' At this point _InvoiceDetail is the first row of the new receipt.
            lblDate.Text = _InvoiceDetail.DateFinalized
            lblReference.Text = "Invoice #" & Invoice.Reference
            ' Each receipt header shows the handheld receipt number that defines its group.
            lblHandheldReceipt.Text = "Handheld Reference: " & _InvoiceDetail.HHReceiptNumber

            ' Looks the user up in the list loaded once in ReportStart. No match leaves the sale
            ' user blank.
            Dim _user As User = _Users.Find(_InvoiceDetail.UserID)

            If _user Is Nothing = True Then
                lblSaleUser.Text = ""
            Else
                lblSaleUser.Text = "Sale By: " & _user.UserName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs once for every printed page, including a receipt's continuation pages.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Counts the pages of the current receipt. GroupHeader1_Format resets the counter to zero.
        _iPageNumber += 1
        ' ReportFooterSettings receives lblSiteName from the group header.
        ReportFooterSettings(lblSiteName)
        ' txtPageCount, beside this label, supplies the total. Example: the second page of a
        ' three-page receipt reads "Page 2 of 3".
        lblPage.Text = "Page " & _iPageNumber & " of "

    End Sub

    ''' <summary>
    ''' Runs after the footer prints, so the page header of the next receipt's first page stays
    ''' hidden.
    ''' </summary>
    Private Sub GroupFooter1_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.AfterPrint
        _ProcessingResident = False
        _ProcessingResidentEntityID = 0
    End Sub
End Class
