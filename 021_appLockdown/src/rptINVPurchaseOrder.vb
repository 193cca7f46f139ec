' Renders a purchase order as a section report with these parts: a report header with the order
' number, date, site and vendor details; a page header of column titles; one detail row per
' inventory line; page numbering; and totals with notes in the report footer. The caller sets
' either PurchaseOrder, which loads the vendor and the order's inventory rows, or InvDetails
' together with the public import fields, and also DisplayVendorPrice and Title, all before
' running. During the run, FetchData advances a sorted enumerator and stores the current row in
' _InvDetail. Detail_Format prints that row and adds to the running totals, and
' ReportFooter_Format prints those totals and then clears them.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Purchase order report; set PurchaseOrder or the import fields, plus the display options, before
''' running it.
''' </summary>
Public Class rptINVPurchaseOrder
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Designer-built sections and controls; the setters below move or reveal some of them before
    ''' the run, and the Format handlers fill their text during it.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPONumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSiteContact As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtVendorContact As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblVendorName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvoiceNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblItemNoHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSKU As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPricePrecise As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItemNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalUnits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvoiceComment As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Running totals that Detail_Format adds to for each row and ReportFooter_Format prints and
    ''' then resets to zero.
    ''' </summary>
    Private _TotalPrice As Integer
    Private _TotalQty As Integer
    Private _InvDetails As New InventoryDetailList

    ''' <summary>
    ''' The row FetchData last fetched, or Nothing once the data is exhausted.
    ''' </summary>
    Private _InvDetail As InventoryDetail
    ''' <summary>
    ''' Rebuilt by both the InvDetails and PurchaseOrder setters; FetchData reads it through
    ''' MoveNext and Current.
    ''' </summary>
    Private _InvDetailEnumerator As InventoryDetailList.InventoryDetailsEnumerator
    Private _Vendors As New FinancialEntityList
    ''' <summary>
    ''' Set only by the PurchaseOrder setter, and read by ReportHeader_Format on the non-import
    ''' path, so that path needs PurchaseOrder set first.
    ''' </summary>
    Private _Vendor As FinancialEntity
    Private _PurchaseOrder As Transaction
    Private _DisplayVendorPrice As Boolean
    ''' <summary>
    ''' When True, the report header appends account, subaccount, blanket award and expiry details
    ''' from the first detail row to the vendor contact text.
    ''' </summary>
    Private _newFields As Boolean = False
    ''' <summary>
    ''' When True, the header reads POCustomer, DateOrdered and POReference instead of
    ''' _PurchaseOrder, and the footer skips the transaction's notes.
    ''' </summary>
    Public IsPOImportReport As Boolean
    Public POCustomer As FinancialEntity
    Public DateOrdered As DateTime
    Public POReference As Integer

    ''' <summary>
    ''' Supplies a prepared detail list directly, without loading it from a transaction.
    ''' </summary>
    Public Property InvDetails() As InventoryDetailList
        Get
            Return _InvDetails
        End Get
        Set(ByVal Value As InventoryDetailList)
            _InvDetails = Value
            ' Sorting by ProductOrderCode before taking the enumerator makes the detail rows print
            ' in that order; assigning a new list resets the enumerator to its start.
            _InvDetails.ActivateFilter("", "ProductOrderCode ASC", DataViewRowState.CurrentRows)
            _InvDetailEnumerator = _InvDetails.GetLockedEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Loads everything a non-import run needs from the order: the vendor, the detail rows, the
    ''' enumerator and the item-number layout.
    ''' </summary>
    Public Property PurchaseOrder() As Transaction
        Get
            Return _PurchaseOrder
        End Get
        Set(ByVal Value As Transaction)

            _PurchaseOrder = Value

            ' The vendor is the first entity found for the order's PrimaryEntityID and is used
            ' later by the report header.
            _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _PurchaseOrder.PrimaryEntityID)
            _Vendor = _Vendors.Item(0)
            ' Fills _InvDetails from the order's TransactionID, replacing any list that was given
            ' through InvDetails.
            _InvDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrder.TransactionID)
            ' Same ordering as the InvDetails setter, applied after the rows for this order are
            ' loaded.
            _InvDetails.ActivateFilter("", "ProductOrderCode ASC", DataViewRowState.CurrentRows)
            _InvDetailEnumerator = _InvDetails.GetLockedEnumerator

            ' Only the first row decides the layout: if it has a subaccount, the item number
            ' column is shown for every row.
            If _InvDetails.Count > 0 Then
                ' When the first row has an empty SubAccountNumber, the default layout stays: the
                ' description starts at 2.1875, right after SKU (1.1875 + 1.0).
                If _InvDetails(0).SubAccountNumber.Length > 0 Then
                    lblItemNo.Visible = True
                    lblItemNoHDR.Visible = True
                    ' Item # sits at 2.0 with width 0.5625, so it ends at 2.5625; description
                    ' starts at 2.563 to sit right after it.
                    Label8.Left = 2.563
                    Label8.Width = 2.563
                    txtDescription.Left = 2.563
                    txtDescription.Width = 2.563
                End If
            End If

        End Set
    End Property
    ''' <summary>
    ''' Detail_Format and ReportFooter_Format read _DisplayVendorPrice during the run to decide
    ''' whether the row prices and the total amount are shown.
    ''' </summary>
    Public Property DisplayVendorPrice() As Boolean
        Get
            Return _DisplayVendorPrice
        End Get
        Set(ByVal Value As Boolean)

            _DisplayVendorPrice = Value

            ' Setting False hides nothing; the price headers start hidden in the designer.
            If Value = True Then
                ' Label11 and Label12 are the Price and Extend column headers in the page header.
                Label11.Visible = True
                Label12.Visible = True
            End If
        End Set
    End Property

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' For non-import reports, ReportHeader_Format copies _sTitle into lblTitle, which starts
    ''' hidden in the designer.
    ''' </summary>
    Public Property Title() As String
        Get

            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the generated document after the title.
            Document.Name = Value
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
    ''' InitializeComponent creates every control, so the setters that touch controls work only
    ''' after construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVPurchaseOrder))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSKU = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPricePrecise = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItemNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPONumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSiteContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtVendorContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblVendorName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalUnits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblItemNoHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSKU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPricePrecise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPONumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendorContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVendorName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemNoHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblQty, Me.lblPrice, Me.lblExtendedPrice, Me.lblUnit, Me.txtDescription, Me.lblSKU, Me.lblPricePrecise, Me.lblItemNo})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 0!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.5!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.2!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 4.6875!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblPrice.Text = "$0.00"
        Me.lblPrice.Top = 0!
        Me.lblPrice.Visible = False
        Me.lblPrice.Width = 0.625!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.2!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 5.416667!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblExtendedPrice.Text = "lblSubTTL"
        Me.lblExtendedPrice.Top = 0!
        Me.lblExtendedPrice.Visible = False
        Me.lblExtendedPrice.Width = 0.875!
        '
        'lblUnit
        '
        Me.lblUnit.Height = 0.2!
        Me.lblUnit.HyperLink = Nothing
        Me.lblUnit.Left = 0.5!
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Style = "text-align: center; white-space: nowrap"
        Me.lblUnit.Text = "Unit"
        Me.lblUnit.Top = 0!
        Me.lblUnit.Width = 0.6875!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 2.1875!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 2.4475!
        '
        'lblSKU
        '
        Me.lblSKU.Height = 0.2!
        Me.lblSKU.HyperLink = Nothing
        Me.lblSKU.Left = 1.1875!
        Me.lblSKU.Name = "lblSKU"
        Me.lblSKU.Style = "text-align: center; white-space: nowrap"
        Me.lblSKU.Text = "SKU"
        Me.lblSKU.Top = 0!
        Me.lblSKU.Width = 1.0!
        '
        'lblPricePrecise
        '
        Me.lblPricePrecise.Height = 0.2!
        Me.lblPricePrecise.HyperLink = Nothing
        Me.lblPricePrecise.Left = 5.177083!
        Me.lblPricePrecise.Name = "lblPricePrecise"
        Me.lblPricePrecise.Style = "text-align: right; white-space: nowrap"
        Me.lblPricePrecise.Text = "$0.0000"
        Me.lblPricePrecise.Top = 0!
        Me.lblPricePrecise.Visible = False
        Me.lblPricePrecise.Width = 0.5!
        '
        'lblItemNo
        '
        Me.lblItemNo.Height = 0.2!
        Me.lblItemNo.HyperLink = Nothing
        Me.lblItemNo.Left = 2.0!
        Me.lblItemNo.Name = "lblItemNo"
        Me.lblItemNo.Style = "text-align: center; white-space: nowrap"
        Me.lblItemNo.Text = "Item #"
        Me.lblItemNo.Top = 0!
        Me.lblItemNo.Visible = False
        Me.lblItemNo.Width = 0.5625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSiteName, Me.lblPONumber, Me.txtSiteContact, Me.Label14, Me.txtVendorContact, Me.lblVendorName, Me.lblDate, Me.Label21, Me.lblInvoiceNo, Me.Label22})
        Me.ReportHeader.Height = 2.020139!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3125!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 5.625!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "color: Gray; font-size: 18pt; font-weight: bold; text-align: right; vertical-ali" &
    "gn: middle; ddo-char-set: 1"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 1.6875!
        Me.lblTitle.Visible = False
        Me.lblTitle.Width = 0.8125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.25!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.0625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 16pt; font-style: italic; font-weight: bold; text-align: left; ddo-ch" &
    "ar-set: 1"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.8125!
        Me.lblSiteName.Width = 3.75!
        '
        'lblPONumber
        '
        Me.lblPONumber.Height = 0.3125!
        Me.lblPONumber.HyperLink = Nothing
        Me.lblPONumber.Left = 4.25!
        Me.lblPONumber.Name = "lblPONumber"
        Me.lblPONumber.Style = "background-color: Black; color: White; font-size: 16pt; font-style: normal; font" &
    "-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblPONumber.Text = "1001"
        Me.lblPONumber.Top = 0.0625!
        Me.lblPONumber.Width = 2.1875!
        '
        'txtSiteContact
        '
        Me.txtSiteContact.Height = 0.8125!
        Me.txtSiteContact.Left = 0.4375!
        Me.txtSiteContact.Name = "txtSiteContact"
        Me.txtSiteContact.Style = "font-size: 12pt; ddo-char-set: 1"
        Me.txtSiteContact.Text = "123 Ship Address"
        Me.txtSiteContact.Top = 1.0625!
        Me.txtSiteContact.Width = 3.3125!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.875!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 12pt; font-style: italic; font-weight: bold; text-align: left; white-" &
    "space: nowrap; ddo-char-set: 1"
        Me.Label14.Text = "Vendor:"
        Me.Label14.Top = 0.8125!
        Me.Label14.Width = 1.0!
        '
        'txtVendorContact
        '
        Me.txtVendorContact.CanShrink = True
        Me.txtVendorContact.Height = 0.25!
        Me.txtVendorContact.Left = 3.875!
        Me.txtVendorContact.Name = "txtVendorContact"
        Me.txtVendorContact.Style = "font-size: 12pt; ddo-char-set: 1"
        Me.txtVendorContact.Text = "123 Ship Address"
        Me.txtVendorContact.Top = 1.3125!
        Me.txtVendorContact.Width = 2.5625!
        '
        'lblVendorName
        '
        Me.lblVendorName.Height = 0.2!
        Me.lblVendorName.HyperLink = Nothing
        Me.lblVendorName.Left = 3.875!
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Style = "font-size: 12pt; font-weight: normal; text-align: left; ddo-char-set: 1"
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.Top = 1.0625!
        Me.lblVendorName.Width = 2.5625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.3125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "color: DimGray; font-size: 12pt; text-align: right; white-space: nowrap; ddo-char" &
    "-set: 1"
        Me.lblDate.Text = "1/1/2001"
        Me.lblDate.Top = 0.375!
        Me.lblDate.Width = 1.125!
        '
        'Label21
        '
        Me.Label21.Height = 0.3125!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0625!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "background-color: Black; color: White; font-size: 18pt; font-weight: bold; text-" &
    "align: left; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
        Me.Label21.Text = "PURCHASE ORDER"
        Me.Label21.Top = 0.0625!
        Me.Label21.Width = 4.1875!
        '
        'lblInvoiceNo
        '
        Me.lblInvoiceNo.Height = 0.3125!
        Me.lblInvoiceNo.HyperLink = Nothing
        Me.lblInvoiceNo.Left = 1.0!
        Me.lblInvoiceNo.Name = "lblInvoiceNo"
        Me.lblInvoiceNo.Style = "color: Black; font-size: 18pt; font-weight: bold; text-align: left; text-decorat" &
    "ion: none; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceNo.Text = ""
        Me.lblInvoiceNo.Top = 0.375!
        Me.lblInvoiceNo.Width = 1.75!
        '
        'Label22
        '
        Me.Label22.Height = 0.3125!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.0625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "color: Black; font-size: 18pt; font-weight: bold; text-align: left; text-decorati" &
    "on: none; vertical-align: middle; ddo-char-set: 1"
        Me.Label22.Text = "Invoice"
        Me.Label22.Top = 0.375!
        Me.Label22.Width = 0.9375!
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.txtNotes, Me.Line4, Me.Label18, Me.Label19, Me.Line5, Me.lblTotalUnits, Me.lblInvoiceComment})
        Me.ReportFooter.Height = 1.759722!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 0.9375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total Price"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 5.5!
        '
        'txtNotes
        '
        Me.txtNotes.CanShrink = True
        Me.txtNotes.Height = 0.625!
        Me.txtNotes.Left = 0.0625!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Style = "font-size: 12pt; font-weight: bold; ddo-char-set: 1"
        Me.txtNotes.Text = Nothing
        Me.txtNotes.Top = 0.375!
        Me.txtNotes.Width = 6.3125!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 1.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.6875!
        Me.Line4.Width = 2.75!
        Me.Line4.X1 = 1.0!
        Me.Line4.X2 = 3.75!
        Me.Line4.Y1 = 1.6875!
        Me.Line4.Y2 = 1.6875!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.0625!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: left"
        Me.Label18.Text = "Authorized By:"
        Me.Label18.Top = 1.5!
        Me.Label18.Width = 1.1875!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 3.875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: left"
        Me.Label19.Text = "Date:"
        Me.Label19.Top = 1.5!
        Me.Label19.Width = 0.5625!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 4.25!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.6875!
        Me.Line5.Width = 1.3125!
        Me.Line5.X1 = 4.25!
        Me.Line5.X2 = 5.5625!
        Me.Line5.Y1 = 1.6875!
        Me.Line5.Y2 = 1.6875!
        '
        'lblTotalUnits
        '
        Me.lblTotalUnits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalUnits.Height = 0.2!
        Me.lblTotalUnits.HyperLink = Nothing
        Me.lblTotalUnits.Left = 0.0625!
        Me.lblTotalUnits.Name = "lblTotalUnits"
        Me.lblTotalUnits.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalUnits.Text = "Total Units"
        Me.lblTotalUnits.Top = 0.0625!
        Me.lblTotalUnits.Width = 1.0!
        '
        'lblInvoiceComment
        '
        Me.lblInvoiceComment.Height = 0.375!
        Me.lblInvoiceComment.HyperLink = Nothing
        Me.lblInvoiceComment.Left = 0.0625!
        Me.lblInvoiceComment.Name = "lblInvoiceComment"
        Me.lblInvoiceComment.Style = "font-size: 12pt; text-align: left"
        Me.lblInvoiceComment.Text = ""
        Me.lblInvoiceComment.Top = 1.0625!
        Me.lblInvoiceComment.Width = 6.3125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.Label11, Me.Label12, Me.Label15, Me.Label16, Me.Line6, Me.lblItemNoHDR})
        Me.PageHeader.Height = 0.4895833!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Qty"
        Me.Label6.Top = 0.125!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.1875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Description"
        Me.Label8.Top = 0.125!
        Me.Label8.Width = 2.875!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.3125!
        Me.Line2.Width = 6.875!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.875!
        Me.Line2.Y1 = 0.3125!
        Me.Line2.Y2 = 0.3125!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0625!
        Me.Line3.Width = 6.875!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.875!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 4.5625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 0.125!
        Me.Label11.Visible = False
        Me.Label11.Width = 0.6875!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.5!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right"
        Me.Label12.Text = "Extend"
        Me.Label12.Top = 0.125!
        Me.Label12.Visible = False
        Me.Label12.Width = 0.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.5!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: center"
        Me.Label15.Text = "Unit"
        Me.Label15.Top = 0.125!
        Me.Label15.Width = 0.6875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 1.1875!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: center"
        Me.Label16.Text = "SKU"
        Me.Label16.Top = 0.125!
        Me.Label16.Width = 1.0!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.375!
        Me.Line6.Width = 6.875!
        Me.Line6.X1 = 0!
        Me.Line6.X2 = 6.875!
        Me.Line6.Y1 = 0.375!
        Me.Line6.Y2 = 0.375!
        '
        'lblItemNoHDR
        '
        Me.lblItemNoHDR.Height = 0.2!
        Me.lblItemNoHDR.HyperLink = Nothing
        Me.lblItemNoHDR.Left = 2.0!
        Me.lblItemNoHDR.Name = "lblItemNoHDR"
        Me.lblItemNoHDR.Style = "text-align: center; white-space: nowrap"
        Me.lblItemNoHDR.Text = "Item #"
        Me.lblItemNoHDR.Top = 0.125!
        Me.lblItemNoHDR.Visible = False
        Me.lblItemNoHDR.Width = 0.5625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtPageCount})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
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
        'rptINVPurchaseOrder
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
                    "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSKU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPricePrecise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPONumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVendorName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemNoHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        ' Counts pages as each footer is formatted; ReportStart resets it so a rerun starts at
        ' page 1.
        _iPageNumber += 1

        ' The text ends with "of " because txtPageCount beside it supplies the total page count.
        lblPage.Text = "Page " & _iPageNumber & " of "

    End Sub

    ''' <summary>
    ''' Runs before any section is formatted, so each run numbers its pages afresh.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0

    End Sub

    ''' <summary>
    ''' Fills the header once per run, either from the loaded transaction or from the import fields,
    ''' and then may append account details from the first detail row.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Dim oContacts As New ContactList
        Dim oContact As Contact

        ' A POContactID of 0 means the primary contact is used for the ordering site.
        Dim POContactID = GlobalSettings.UserOptions.POContactID("")
        If Me.IsPOImportReport = False Then
            lblTitle.Text = _sTitle
            ' For example, a Reference of 1001 prints as "# 1001".
            lblPONumber.Text = "# " & _PurchaseOrder.Reference
            lblDate.Text = _PurchaseOrder.DateWritten.ToShortDateString
            ' The invoice number is filled only for a positive InvoiceID; otherwise it stays
            ' blank.
            If _PurchaseOrder.InvoiceID > 0 Then lblInvoiceNo.Text = "# " & _PurchaseOrder.InvoiceID
            If POContactID = 0 Then
                oContacts.DBFind(ContactList.DBFindEnum.ByEntityID, 0)
                oContact = oContacts.FindPrimary
            Else
                ' A specific POContactID loads that contact by ID and takes the first result.
                oContacts.DBFind(ContactList.DBFindEnum.ByID, POContactID)
                oContact = oContacts.Item(0)
            End If


            ' A lookup that yields Nothing leaves both site fields blank.
            If oContact Is Nothing Then
                txtSiteContact.Text = ""
                lblSiteName.Text = ""
            Else
                txtSiteContact.Text = oContact.GetContactInfo(False)
                lblSiteName.Text = oContact.DisplayName
            End If

            lblVendorName.Text = _Vendor.DisplayName

            Dim ODestinationContacts As New ContactList

            ' The vendor's own primary contact supplies the address shown under the vendor name.
            ODestinationContacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Vendor.EntityID)
            Dim oDestinationContact As Contact = ODestinationContacts.FindPrimary

            If oDestinationContact Is Nothing Then
                txtVendorContact.Text = ""
            Else
                txtVendorContact.Text = oDestinationContact.GetContactInfo(True)
            End If
        Else
            ' Imported orders take the date, customer and reference from the public fields, which
            ' the caller must set first; the vendor side shows this site's name.
            lblDate.Text = DateOrdered.ToShortDateString
            ' With no POContactID set, the site name comes from POCustomer, which an import run
            ' must set.
            If POContactID = 0 Then
                lblSiteName.Text = Me.POCustomer.DisplayName
            Else
                oContacts.DBFind(ContactList.DBFindEnum.ByID, POContactID)
                lblSiteName.Text = oContacts.Item(0).DisplayName
            End If
            txtSiteContact.Text = ""
            lblVendorName.Text = GlobalSettings.Site.Name
            txtVendorContact.Text = ""
            ' Unlike the non-import path, no "# " prefix is added here; the Integer is converted
            ' to text implicitly.
            lblPONumber.Text = Me.POReference
        End If

        ' Reads Item(0), so this step relies on the detail list holding at least one row.
        If _newFields Then
            txtVendorContact.Visible = True
            txtVendorContact.Text += vbNewLine + "Account: " + _InvDetails.Item(0).AccountNumber + vbNewLine
            txtVendorContact.Text += "Subaccount: " + _InvDetails.Item(0).SubAccountNumber + vbNewLine
            If _InvDetails.Item(0).BlanketAward.Length > 0 Then txtVendorContact.Text += "Blanket Award: " + _InvDetails.Item(0).BlanketAward + vbNewLine
            ' The date string is compared as a date, so an expiry on or before 1/1/1800 counts as
            ' unset and is skipped.
            If _InvDetails.Item(0).ExpiryDate > "1/1/1800" Then txtVendorContact.Text += "Expires: " + _InvDetails.Item(0).ExpiryDate.ToShortDateString
        End If

    End Sub

    ''' <summary>
    ''' Prints the row stored by FetchData. For each row it chooses between a two-decimal price
    ''' label and a more precise one, depending on the digits at the end of the extended-format
    ''' price.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim lngSubTTL As Long
        Dim dblPrice As Decimal

        If IsNothing(_InvDetail) = False Then
            lblQty.Text = _InvDetail.UnitsOrdered
            ' Converts the PurchaseUnit code to its display text.
            lblUnit.Text = ProductUnits.DisplayUnitType(_InvDetail.PurchaseUnit)
            lblSKU.Text = _InvDetail.SKU
            txtDescription.Text = _InvDetail.PurchaseName
            lblItemNo.Text = _InvDetail.ProductOrderCode
            If _DisplayVendorPrice Then
                lblPrice.Visible = True
                lblExtendedPrice.Visible = True
            End If

            ' Rows with a positive UnitPrice are priced from the received total; rows whose
            ' UnitPrice is zero or negative fall back to VendorPrice.
            If _InvDetail.UnitPrice > 0 Then
                Dim sTemp As String

                ' The unit price comes from the received total, not UnitPrice: a total of 10.00
                ' over 4 units ordered gives 2.50.
                dblPrice = _InvDetail.UnitRcvTotalAmount / _InvDetail.UnitsOrdered
                lblPrice.Text = MoneyFormatExtended(dblPrice)

                ' sTemp is the last character of the extended-format price text, and it is tested
                ' together with the character before it.
                sTemp = lblPrice.Text.Substring(lblPrice.Text.Length - 1, 1)

                ' Any non-zero digit in the last two characters of the extended text shows
                ' lblPricePrecise in place of lblPrice.
                If sTemp <> "0" Or lblPrice.Text.Substring(lblPrice.Text.Length - 2, 1) <> "0" Then
                    lblPricePrecise.Text = MoneyFormatExtended(dblPrice)
                    lblPricePrecise.Visible = _DisplayVendorPrice
                    lblPrice.Visible = False
                Else
                    ' CLng rounds to the nearest whole number, halves to even, so 2.5 becomes 2
                    ' before formatting.
                    lblPrice.Text = MoneyFormat(CLng(dblPrice))
                    lblPricePrecise.Visible = False
                    lblPrice.Visible = _DisplayVendorPrice
                End If

                ' The extended amount is the received total itself, not dblPrice multiplied by the
                ' units.
                lblExtendedPrice.Text = MoneyFormat(_InvDetail.UnitRcvTotalAmount)

                ' Running totals build up across detail rows and are read once in the report
                ' footer.
                _TotalPrice += _InvDetail.UnitRcvTotalAmount

            Else
                ' Fallback rows always use the two-decimal label and keep the precise one hidden.
                lblPricePrecise.Visible = False
                lblPrice.Visible = _DisplayVendorPrice
                lblPrice.Text = MoneyFormat(_InvDetail.VendorPrice)
                ' Without a unit price, the extended amount is vendor price times units ordered,
                ' e.g. 2.50 x 4 = 10.
                lngSubTTL = _InvDetail.VendorPrice * _InvDetail.UnitsOrdered
                lblExtendedPrice.Text = MoneyFormat(lngSubTTL)
                _TotalPrice += _InvDetail.VendorPrice * _InvDetail.UnitsOrdered
            End If

            ' Units are counted for every fetched row, whichever price branch ran.
            _TotalQty += _InvDetail.UnitsOrdered
        End If
    End Sub

    ''' <summary>
    ''' The report engine calls this before each detail row; setting EOF to True ends the detail
    ''' rows and moves on to the report footer.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' The enumerator comes from the InvDetails or PurchaseOrder setter, so one of them must be
        ' set before the report runs.
        If _InvDetailEnumerator.MoveNext Then
            eArgs.EOF = False
            _InvDetail = _InvDetailEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing the current row lets Detail_Format skip the empty pass at end of data.
            _InvDetail = Nothing
        End If
    End Sub

    ''' <summary>
    ''' This runs after the last detail row, so both totals are complete; PrintAtBottom places the
    ''' footer at the foot of the last page.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' The total amount is shown only when vendor prices are displayed; units are always shown.
        If _DisplayVendorPrice Then lblTotalAmount.Text = MoneyFormat(_TotalPrice) Else lblTotalAmount.Text = ""
        lblTotalUnits.Text = _TotalQty & " Units"
        ' Imported orders have no transaction, so their notes stay empty.
        If Me.IsPOImportReport = False Then
            txtNotes.Text = _PurchaseOrder.CommentOrig
        End If
        ' The configured PO comment is shown only when its option is enabled; otherwise the label
        ' is hidden even if it already holds text.
        If GlobalSettings.UserOptions.POCommentEnabled("") Then
            lblInvoiceComment.Text = GlobalSettings.UserOptions.POComment("")
            lblInvoiceComment.Visible = True
        Else
            lblInvoiceComment.Visible = False
        End If
        ' Totals are cleared after printing, so running the report again starts from zero.
        _TotalPrice = 0
        _TotalQty = 0

    End Sub

    ''' <summary>
    ''' Strips a trailing "00" from lblPrice and pads it with three spaces, so "$2.00" becomes "$2.
    ''' ". Text ending in any other digits, such as "$2.50" or "$2.05", is left unchanged.
    ''' </summary>
    Private Sub FormatPriceLabels()
        If lblPrice.Text.Substring(lblPrice.Text.Length - 1, 1) = "0" Then
            If lblPrice.Text.Substring(lblPrice.Text.Length - 2, 2) = "00" Then
                lblPrice.Text = lblPrice.Text.Remove(lblPrice.Text.Length - 2, 2)
                lblPrice.Text += "   "
            End If
        End If
    End Sub
End Class
