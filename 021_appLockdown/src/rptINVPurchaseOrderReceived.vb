' Produces a printable goods-received report for one purchase order, listing each received line
' with its quantity, unit, SKU, description and, optionally, prices. The caller sets
' PurchaseOrder, or InvDetails in import mode, which loads and sorts the detail rows and creates
' the enumerator. During a run, ReportStart resets the page counter and ReportHeader_Format fills
' the header. FetchData then advances the enumerator once per detail band, and Detail_Format
' formats that row and adds to the running totals. ReportFooter_Format prints those totals with
' notes and an optional comment, then zeroes them for the next run.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Goods-received report for one purchase order. Set PurchaseOrder (or InvDetails) before running,
''' because FetchData reads the enumerator those setters create.
''' </summary>
Public Class rptINVPurchaseOrderReceived
	Inherits SectionReport


	''' <summary>
	''' Running totals are built in Detail_Format and cleared at the end of ReportFooter_Format.
	''' The price total is Decimal, so the fractions of a cent left by the unit price division add
	''' up before the footer rounds the total to the cent; the quantity total is Integer.
	''' </summary>
	Dim _TotalPrice As Decimal
	Dim _TotalQty As Integer

	Dim _InvDetails As New InventoryDetailList
	''' <summary>
	''' Current detail row, written by FetchData and read by Detail_Format; it is Nothing once the
	''' rows are exhausted.
	''' </summary>
	Dim _InvDetail As InventoryDetail
	''' <summary>
	''' Replaced by whichever setter runs last, so that setter decides which rows FetchData walks;
	''' it stays Nothing until one of them runs.
	''' </summary>
	Dim _InvDetailEnumerator As InventoryDetailList.InventoryDetailsEnumerator

	Dim _Vendors As New FinancialEntityList
	''' <summary>
	''' First row of the vendor lookup done in the PurchaseOrder setter; ReportHeader_Format reads
	''' its name and entity ID.
	''' </summary>
	Dim _Vendor As FinancialEntity

	Dim _PurchaseOrder As Transaction

	''' <summary>
	''' Gates three things: the price headers here, the per-row price labels in Detail_Format, and
	''' the total amount in ReportFooter_Format.
	''' </summary>
	Dim _DisplayVendorPrice As Boolean
	Dim _newFields As Boolean = False

	''' <summary>
	''' These fields are used only when IsPOImportReport is True. In that mode the header takes its
	''' date, reference and name from here instead of from the purchase order.
	''' </summary>
	Public IsPOImportReport As Boolean
	Public POCustomer As FinancialEntity
	Public DateOrdered As Date
	Public POReference As Integer

	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private lblPONumber As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtVendorContact As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblVendorName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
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
	''' Setting this alone does not fill _PurchaseOrder or _Vendor, which the non-import header and
	''' footer read, so it fits import mode.
	''' </summary>
	Public Property InvDetails() As InventoryDetailList
		Get
			Return _InvDetails
		End Get

		Set(ByVal oDeliveryCodes As InventoryDetailList)
			_InvDetails = oDeliveryCodes
			' Detail rows print in ascending ProductOrderCode order, with no row filter applied.
			_InvDetails.ActivateFilter("", "ProductOrderCode ASC", DataViewRowState.CurrentRows)
			_InvDetailEnumerator = _InvDetails.GetLockedEnumerator()
		End Set
	End Property

	''' <summary>
	''' Loads the vendor and the order's detail rows from the database, sorts them, and builds the
	''' enumerator. It touches designer controls, so it relies on the constructor having run
	''' InitializeComponent.
	''' </summary>
	Public Property PurchaseOrder() As Transaction
		Get
			Return _PurchaseOrder
		End Get

		Set(ByVal oPurchaseOrder As Transaction)

			_PurchaseOrder = oPurchaseOrder

			_Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _PurchaseOrder.PrimaryEntityID)
			' Assumes the vendor lookup returns at least one row; an empty result fails here.
			_Vendor = _Vendors(0)

			' Reloads the shared _InvDetails list for this order, so rows from an earlier
			' InvDetails assignment are replaced.
			_InvDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrder.TransactionID)
			_InvDetails.ActivateFilter("", "ProductOrderCode ASC", DataViewRowState.CurrentRows)
			' The enumerator is created after the sort is applied, so FetchData sees rows in
			' ProductOrderCode order.
			_InvDetailEnumerator = _InvDetails.GetLockedEnumerator()
			If _InvDetails.Count > 0 Then
				' Only the first detail row decides whether the item-number column appears for the
				' whole report.
				If _InvDetails(0).SubAccountNumber.Length > 0 Then
					lblItemNo.Visible = True
					lblItemNoHDR.Visible = True
					' Description moves right by the item column's width (2.0 + 0.5625 = 2.5625)
					' and narrows so its right edge stays near 5.125.
					Label8.Left = 2.563F
					Label8.Width = 2.563F
					txtDescription.Left = 2.563F
					txtDescription.Width = 2.563F
				End If
			End If

		End Set
	End Property

	''' <summary>
	''' Turning this on shows the price column headers. Detail_Format decides price visibility per
	''' row, and the footer prints the amount only when this is True.
	''' </summary>
	Public Property DisplayVendorPrice() As Boolean
		Get
			Return _DisplayVendorPrice
		End Get

		Set(ByVal value As Boolean)
			_DisplayVendorPrice = value

			' This only ever shows the price headers; setting False does not hide them again.
			If value Then
				Label11.Visible = True
				Label12.Visible = True
			End If

		End Set
	End Property

	''' <summary>
	''' Counts formatted page footers, so the count matches the current page as long as ReportStart
	''' resets it before each run.
	''' </summary>
	Dim _iPageNumber As Long = 0
	Dim _sTitle As String = ""
	Dim _sSubTitle As String = ""

	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal sTitle As String)
			_sTitle = sTitle

			' Naming the document lets the viewer and exports use the report title.
			Me.Document.Name = sTitle
		End Set
	End Property

	Public Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set(ByVal sSubTitle As String)
			_sSubTitle = sSubTitle
		End Set
	End Property

	Public Sub New()
		' The designer controls must exist before any property setter moves or shows them.
		Me.InitializeComponent()
	End Sub

	Private Sub InitializeComponent()
		Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(rptINVPurchaseOrderReceived))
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
		Me.lblPONumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtVendorContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblVendorName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
		CType(Me.lblPONumber, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtVendorContact, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblVendorName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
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
		Me.lblQty.Left = 0.0625!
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
		Me.lblPrice.Left = 4.990001!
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
		Me.lblExtendedPrice.Left = 5.770833!
		Me.lblExtendedPrice.Name = "lblExtendedPrice"
		Me.lblExtendedPrice.Style = "text-align: right; white-space: nowrap"
		Me.lblExtendedPrice.Text = "lblSubTTL"
		Me.lblExtendedPrice.Top = 0!
		Me.lblExtendedPrice.Visible = False
		Me.lblExtendedPrice.Width = 0.625!
		'
		'lblUnit
		'
		Me.lblUnit.Height = 0.2!
		Me.lblUnit.HyperLink = Nothing
		Me.lblUnit.Left = 0.5625!
		Me.lblUnit.Name = "lblUnit"
		Me.lblUnit.Style = "text-align: center; white-space: nowrap"
		Me.lblUnit.Text = "Unit"
		Me.lblUnit.Top = 0!
		Me.lblUnit.Width = 0.6875!
		'
		'txtDescription
		'
		Me.txtDescription.Height = 0.2!
		Me.txtDescription.Left = 2.0!
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Text = "Description"
		Me.txtDescription.Top = 0!
		Me.txtDescription.Width = 3.125!
		'
		'lblSKU
		'
		Me.lblSKU.Height = 0.2!
		Me.lblSKU.HyperLink = Nothing
		Me.lblSKU.Left = 1.25!
		Me.lblSKU.Name = "lblSKU"
		Me.lblSKU.Style = "text-align: center; white-space: nowrap"
		Me.lblSKU.Text = "SKU"
		Me.lblSKU.Top = 0!
		Me.lblSKU.Width = 0.75!
		'
		'lblPricePrecise
		'
		Me.lblPricePrecise.Height = 0.2!
		Me.lblPricePrecise.HyperLink = Nothing
		Me.lblPricePrecise.Left = 5.135764!
		Me.lblPricePrecise.Name = "lblPricePrecise"
		Me.lblPricePrecise.Style = "text-align: right; white-space: nowrap"
		Me.lblPricePrecise.Text = "$0.0000"
		Me.lblPricePrecise.Top = 0!
		Me.lblPricePrecise.Visible = False
		Me.lblPricePrecise.Width = 0.625!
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
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPONumber, Me.Label14, Me.txtVendorContact, Me.lblVendorName, Me.lblDate, Me.Label21, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
		Me.ReportHeader.Height = 1.968055!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'lblPONumber
		'
		Me.lblPONumber.Height = 0.2!
		Me.lblPONumber.HyperLink = Nothing
		Me.lblPONumber.Left = 2.221!
		Me.lblPONumber.Name = "lblPONumber"
		Me.lblPONumber.Style = "color: Black; font-size: 12pt; font-style: normal; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
		Me.lblPONumber.Text = "1001"
		Me.lblPONumber.Top = 0.814!
		Me.lblPONumber.Width = 0.8205!
		'
		'Label14
		'
		Me.Label14.Height = 0.2!
		Me.Label14.HyperLink = Nothing
		Me.Label14.Left = 1.958!
		Me.Label14.Name = "Label14"
		Me.Label14.Style = "font-size: 12pt; font-style: italic; font-weight: bold; text-align: left; white-space: nowrap; ddo-char-set: 1"
		Me.Label14.Text = "Vendor:"
		Me.Label14.Top = 1.126!
		Me.Label14.Width = 1.0!
		'
		'txtVendorContact
		'
		Me.txtVendorContact.CanShrink = True
		Me.txtVendorContact.Height = 0.281!
		Me.txtVendorContact.Left = 1.958!
		Me.txtVendorContact.Name = "txtVendorContact"
		Me.txtVendorContact.Style = "font-size: 12pt; ddo-char-set: 1"
		Me.txtVendorContact.Text = "123 Ship Address"
		Me.txtVendorContact.Top = 1.626!
		Me.txtVendorContact.Width = 2.5625!
		'
		'lblVendorName
		'
		Me.lblVendorName.Height = 0.2!
		Me.lblVendorName.HyperLink = Nothing
		Me.lblVendorName.Left = 1.958!
		Me.lblVendorName.Name = "lblVendorName"
		Me.lblVendorName.Style = "font-size: 12pt; font-weight: normal; text-align: left; ddo-char-set: 1"
		Me.lblVendorName.Text = "Vendor Name"
		Me.lblVendorName.Top = 1.376!
		Me.lblVendorName.Width = 2.5625!
		'
		'lblDate
		'
		Me.lblDate.Height = 0.2!
		Me.lblDate.HyperLink = Nothing
		Me.lblDate.Left = 3.041!
		Me.lblDate.Name = "lblDate"
		Me.lblDate.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-char-set: 1"
		Me.lblDate.Text = "1/1/2001"
		Me.lblDate.Top = 0.813!
		Me.lblDate.Width = 1.4375!
		'
		'Label21
		'
		Me.Label21.Height = 0.2!
		Me.Label21.HyperLink = Nothing
		Me.Label21.Left = 1.877!
		Me.Label21.Name = "Label21"
		Me.Label21.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: left; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.Label21.Text = "PO"
		Me.Label21.Top = 0.814!
		Me.Label21.Width = 0.344!
		'
		'lblTitle
		'
		Me.lblTitle.Height = 0.5!
		Me.lblTitle.HyperLink = Nothing
		Me.lblTitle.Left = 0.49!
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
		Me.lblTitle.Text = "Title"
		Me.lblTitle.Top = 0.2661249!
		Me.lblTitle.Width = 5.5!
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape2.Height = 0.075!
		Me.Shape2.Left = 0.25!
		Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape2.Name = "Shape2"
		Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape2.Top = 0.375!
		Me.Shape2.Width = 0.0625!
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape3.Height = 0.075!
		Me.Shape3.Left = 0.25!
		Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape3.Name = "Shape3"
		Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape3.Top = 0.5!
		Me.Shape3.Width = 0.0625!
		'
		'Shape4
		'
		Me.Shape4.Height = 0.075!
		Me.Shape4.Left = 0.375!
		Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape4.Name = "Shape4"
		Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape4.Top = 0.5!
		Me.Shape4.Width = 0.0625!
		'
		'Shape5
		'
		Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape5.Height = 0.075!
		Me.Shape5.Left = 0.25!
		Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape5.Name = "Shape5"
		Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape5.Top = 0.625!
		Me.Shape5.Width = 0.0625!
		'
		'Shape8
		'
		Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape8.Height = 0.075!
		Me.Shape8.Left = 6.1875!
		Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape8.Name = "Shape8"
		Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape8.Top = 0.625!
		Me.Shape8.Width = 0.075!
		'
		'Shape11
		'
		Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape11.Height = 0.075!
		Me.Shape11.Left = 6.1875!
		Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape11.Name = "Shape11"
		Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape11.Top = 0.5!
		Me.Shape11.Width = 0.0625!
		'
		'Shape12
		'
		Me.Shape12.Height = 0.075!
		Me.Shape12.Left = 6.0625!
		Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape12.Name = "Shape12"
		Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape12.Top = 0.5!
		Me.Shape12.Width = 0.0625!
		'
		'Shape13
		'
		Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape13.Height = 0.075!
		Me.Shape13.Left = 6.1875!
		Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape13.Name = "Shape13"
		Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape13.Top = 0.375!
		Me.Shape13.Width = 0.0625!
		'
		'Shape1
		'
		Me.Shape1.Height = 0.5!
		Me.Shape1.Left = 0.083!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
		Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape1.Top = 0.2817499!
		Me.Shape1.Width = 6.3125!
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
		Me.lblTotalAmount.Left = 1.0!
		Me.lblTotalAmount.Name = "lblTotalAmount"
		Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
		Me.lblTotalAmount.Text = "Total Price"
		Me.lblTotalAmount.Top = 0.0625!
		Me.lblTotalAmount.Width = 5.375!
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
		Me.lblTotalUnits.Left = 0!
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
		Me.Label6.Left = 0.0625!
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
		Me.Label8.Left = 2.0!
		Me.Label8.Name = "Label8"
		Me.Label8.Style = ""
		Me.Label8.Text = "Description"
		Me.Label8.Top = 0.125!
		Me.Label8.Width = 3.125!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0.0625!
		Me.Line2.LineWeight = 1.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.3125!
		Me.Line2.Width = 6.3125!
		Me.Line2.X1 = 0.0625!
		Me.Line2.X2 = 6.375!
		Me.Line2.Y1 = 0.3125!
		Me.Line2.Y2 = 0.3125!
		'
		'Line3
		'
		Me.Line3.Height = 0!
		Me.Line3.Left = 0.0625!
		Me.Line3.LineWeight = 3.0!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.0625!
		Me.Line3.Width = 6.3125!
		Me.Line3.X1 = 0.0625!
		Me.Line3.X2 = 6.375!
		Me.Line3.Y1 = 0.0625!
		Me.Line3.Y2 = 0.0625!
		'
		'Label11
		'
		Me.Label11.Height = 0.2!
		Me.Label11.HyperLink = Nothing
		Me.Label11.Left = 5.125!
		Me.Label11.Name = "Label11"
		Me.Label11.Style = "text-align: right"
		Me.Label11.Text = "Price"
		Me.Label11.Top = 0.125!
		Me.Label11.Visible = False
		Me.Label11.Width = 0.625!
		'
		'Label12
		'
		Me.Label12.Height = 0.2!
		Me.Label12.HyperLink = Nothing
		Me.Label12.Left = 5.75!
		Me.Label12.Name = "Label12"
		Me.Label12.Style = "text-align: right"
		Me.Label12.Text = "Extend"
		Me.Label12.Top = 0.125!
		Me.Label12.Visible = False
		Me.Label12.Width = 0.625!
		'
		'Label15
		'
		Me.Label15.Height = 0.2!
		Me.Label15.HyperLink = Nothing
		Me.Label15.Left = 0.5625!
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
		Me.Label16.Left = 1.3125!
		Me.Label16.Name = "Label16"
		Me.Label16.Style = "text-align: center"
		Me.Label16.Text = "SKU"
		Me.Label16.Top = 0.125!
		Me.Label16.Width = 0.6875!
		'
		'Line6
		'
		Me.Line6.Height = 0!
		Me.Line6.Left = 0.0625!
		Me.Line6.LineWeight = 1.0!
		Me.Line6.Name = "Line6"
		Me.Line6.Top = 0.375!
		Me.Line6.Width = 6.3125!
		Me.Line6.X1 = 0.0625!
		Me.Line6.X2 = 6.375!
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
		'rptINVPurchaseOrderReceived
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
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSKU, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPricePrecise, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblItemNo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPONumber, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtVendorContact, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblVendorName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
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

	''' <summary>
	''' Runs once per page footer. On the third page the label reads "Page 3 of ", and txtPageCount
	''' supplies the total, for example 5.
	''' </summary>
	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

		_iPageNumber += 1

		' The total page count comes from txtPageCount, a PageCount summary field, placed after
		' this text.
		lblPage.Text = "Page " & _iPageNumber & " of "

	End Sub

	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

		' Resetting here restarts page numbering when the same instance is run again.
		_iPageNumber = 0

	End Sub

	''' <summary>
	''' The report header prints once, at the start of the report.
	''' </summary>
	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

		Dim oContacts As New ContactList()
		Dim oContact As Contact

		Dim vendorContact As Integer = GlobalSettings.UserOptions.POContactID

		' This path needs PurchaseOrder to have been set, since it reads the order and its vendor.
		If (IsPOImportReport = False) Then
			lblTitle.Text = _sTitle

				' For an order with reference 1001 this prints "# 1001".
				lblPONumber.Text = "# " & _PurchaseOrder.Reference

				' The normal path shows the print date, while import mode shows DateOrdered.
				lblDate.Text = "As Of: " & Date.Now.ToShortDateString()

				' A zero option loads the primary contact of entity 0. Otherwise the contact with
				' that ID is loaded and its first row taken, which assumes the ID exists.
				If vendorContact = 0 Then
					oContacts.DBFind(ContactList.DBFindEnum.ByEntityID, 0)
					oContact = oContacts.FindPrimary()
				Else
					oContacts.DBFind(ContactList.DBFindEnum.ByID, vendorContact)
					oContact = oContacts(0)
				End If

            lblVendorName.Text = _Vendor.DisplayName

            Dim oContactList As New ContactList()
            ' Contacts are looked up by the vendor's entity ID, and only the primary one is
            ' printed.
            oContactList.DBFind(ContactList.DBFindEnum.ByEntityID, _Vendor.EntityID)

            Dim oContactRep As Contact = oContactList.FindPrimary()

			' A vendor with no primary contact prints an empty contact block.
			If oContactRep Is Nothing Then
				txtVendorContact.Text = ""
			Else
                txtVendorContact.Text = oContactRep.GetContactInfo(True)
			End If
		Else
			' In import mode the site's own name takes the vendor slot and no contact block is
			' printed.
			lblDate.Text = Me.DateOrdered.ToShortDateString
			lblVendorName.Text = GlobalSettings.Site.Name
			txtVendorContact.Text = ""
			' Unlike the normal path, the reference prints without the "# " prefix.
			lblPONumber.Text = Me.POReference
		End If
		' Reads the first detail row, so at least one row must be loaded.
		If _newFields Then
			txtVendorContact.Visible = True
			txtVendorContact.Text &= vbCrLf & "Account: " & _InvDetails(0).AccountNumber & vbCrLf
			txtVendorContact.Text &= "Subaccount: " & _InvDetails(0).SubAccountNumber & vbCrLf
			If _InvDetails(0).BlanketAward.Length > 0 Then
				txtVendorContact.Text &= "Blanket Award: " & _InvDetails(0).BlanketAward & vbCrLf
			End If
			If _InvDetails(0).ExpiryDate > #1/1/1800# Then
				txtVendorContact.Text &= "Expires: " & _InvDetails(0).ExpiryDate.ToShortDateString
			End If
		End If


	End Sub

	''' <summary>
	''' Called for each detail band after FetchData has set _InvDetail.
	''' </summary>
	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

		If _InvDetail IsNot Nothing Then

			' The quantity shown and totalled is the number of units received, not the number
			' ordered.
			lblQty.Text = _InvDetail.UnitsReceived
			lblUnit.Text = ProductUnits.DisplayUnitType(_InvDetail.PurchaseUnit)
			lblSKU.Text = _InvDetail.SKU
			txtDescription.Text = _InvDetail.PurchaseName
            lblItemNo.Text = _InvDetail.ProductOrderCode

            ' Only switches these on; the branches below then set price visibility again for each
            ' row.
            If _DisplayVendorPrice Then
                lblPrice.Visible = True
                lblExtendedPrice.Visible = True
            End If

            If (_InvDetail.UnitPrice > 0) Then
                ' The price comes from the received total divided by units received. UnitPrice
                ' chooses this branch and stands in when no units are received yet. For example,
                ' 1000 over 4 units gives 250.
                Dim UnitPrice As Decimal = If(_InvDetail.UnitsReceived <> 0, _InvDetail.UnitRcvTotalAmount / _InvDetail.UnitsReceived, CDec(_InvDetail.UnitPrice))
                lblPrice.Text = MoneyFormatExtended(UnitPrice)
                ' Assumes the formatted text has at least two characters. If either of its last
                ' two characters is not "0", the extended-precision label is shown instead.
                If (lblPrice.Text.Substring(lblPrice.Text.Length - 1, 1) <> "0") Or (lblPrice.Text.Substring(lblPrice.Text.Length - 2, 1) <> "0") Then
                    lblPricePrecise.Text = MoneyFormatExtended(UnitPrice)
                    lblPricePrecise.Visible = _DisplayVendorPrice
                    lblPrice.Visible = False
                Else
                    ' The price has at most cents here, so it prints in the normal money format.
                    lblPrice.Text = MoneyFormat(UnitPrice)
                    lblPricePrecise.Visible = False
                    lblPrice.Visible = _DisplayVendorPrice
                End If
                ' With the earlier example of 250 over 4 units, the extended price is 250 × 4 =
                ' 1000. The unrounded product is added to the total.
                lblExtendedPrice.Text = MoneyFormat(UnitPrice * _InvDetail.UnitsReceived)
                _TotalPrice += UnitPrice * _InvDetail.UnitsReceived
            Else
                ' A zero or negative UnitPrice falls back to VendorPrice. For example, 2.50 × 3
                ' units gives 7.50, and the extended-precision label is hidden.
                lblPricePrecise.Visible = False
                lblPrice.Text = MoneyFormat(_InvDetail.VendorPrice)
                lblExtendedPrice.Text = MoneyFormat(_InvDetail.VendorPrice * _InvDetail.UnitsReceived)
                _TotalPrice += _InvDetail.VendorPrice * _InvDetail.UnitsReceived
            End If
            ' Every row adds its units, whichever price branch it took.
            _TotalQty += _InvDetail.UnitsReceived

        End If

	End Sub


	''' <summary>
	''' The report engine raises this before each detail band. Setting EOF to False tells it a row
	''' is ready to format.
	''' </summary>
	Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

		' When the rows run out, EOF ends the detail band and _InvDetail becomes Nothing, so
		' Detail_Format writes nothing.
		If _InvDetailEnumerator.MoveNext Then

			eArgs.EOF = False
			_InvDetail = _InvDetailEnumerator.Current

		Else

			eArgs.EOF = True
			_InvDetail = Nothing

		End If

	End Sub

	''' <summary>
	''' The designer sets PrintAtBottom, so this band prints at the bottom of the last page, after
	''' all detail rows have added to the totals.
	''' </summary>
	Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

		If _DisplayVendorPrice Then
			lblTotalAmount.Text = MoneyFormat(_TotalPrice)
		Else
			' When prices are hidden, the amount label is blanked rather than left showing its
			' design text.
			lblTotalAmount.Text = ""
		End If

        ' A total of 12 prints as "12 Units".
        lblTotalUnits.Text = _TotalQty & " Units"

		If IsPOImportReport = False Then
			' Only the normal path has a purchase order to read notes from, so in import mode
			' txtNotes keeps its empty design value.
			txtNotes.Text = _PurchaseOrder.CommentOrig
		End If

		' The comment comes from user options, not from the order, so it is the same on every
		' report while the option is enabled.
		If GlobalSettings.UserOptions.POCommentEnabled Then
			lblInvoiceComment.Text = GlobalSettings.UserOptions.POComment
			lblInvoiceComment.Visible = True
		Else
			lblInvoiceComment.Visible = False
		End If

        ' Clearing the totals lets a second run of this instance start from zero.
        _TotalPrice = 0
        _TotalQty = 0
	End Sub

    ''' <summary>
    ''' Replaces a trailing "00" with three spaces so the right-aligned text keeps about the same
    ''' width; for example, "$5.00" becomes "$5.   ".
    ''' </summary>
    Private Sub FormatPriceLabels()
        ' Checks the last character first, then whether the last two are both "0", before removing
        ' them.
        If lblPrice.Text.Substring(lblPrice.Text.Length - 1, 1) = "0" Then
            If lblPrice.Text.Substring(lblPrice.Text.Length - 2, 2) = "00" Then
                lblPrice.Text = lblPrice.Text.Remove(lblPrice.Text.Length - 2, 2)
                lblPrice.Text &= "   "
            End If
        End If

    End Sub
End Class
