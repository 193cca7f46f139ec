' Builds part of a sales tax report that buckets sales by which of four taxes apply to them and
' then strips tax back out of the bucketed totals. AddSalesToSegragatedTaxes packs four taxable
' flags into one Integer key and adds the sale to a dictionary under that key.
' getSalesExcludeTaxes reverses the packing to find the buckets that include a chosen tax and
' divides each by its combined rate. Setting Customer loads that customer's price list and product
' prices, so it has to happen before any pricing. The constructor creates empty collect and
' non-collect collections for the report to fill.
Imports Infragistics.Documents.Excel
Imports libLockdown
Imports libLockdown.clsDBIO
Imports libLockdown.clsGeneralLedger
Imports libLockdown.clsInventory

Partial Public Class rptINVSalesTax
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Sales that share the same combination of taxable flags accumulate into one dictionary entry,
	''' so the dictionary holds at most 16 entries, one per combination.
	''' </summary>
	Public Sub AddSalesToSegragatedTaxes(sales As Long, Taxable1 As Boolean, Taxable2 As Boolean, Taxable3 As Boolean, Taxable4 As Boolean, SalesSegregatedTaxes As Dictionary(Of Integer, Long))

		' Each Boolean becomes a Byte through VB conversion, True giving 255 and False giving 0;
		' getSalesExcludeTaxes tests for exactly 255 when reading the key back.
		Dim theBits = New Byte() {Taxable1, Taxable2, Taxable3, Taxable4}

		' The four bytes are read as one Integer, so Taxable1 and Taxable3 set gives bytes
		' {255,0,255,0} and a key unique to that combination. The byte order is the machine's,
		' which matches the GetBytes call that unpacks it.
		Dim iKey = BitConverter.ToInt32(theBits, 0)
		' The first sale for a combination creates the entry, and later sales add to it.
		If SalesSegregatedTaxes.ContainsKey(iKey) Then
			SalesSegregatedTaxes(iKey) += sales
		Else
			SalesSegregatedTaxes.Add(iKey, sales)
		End If
	End Sub

	''' <summary>
	''' Returns the tax-exclusive sales for every bucket whose key includes tax SalesTaxNumber,
	''' which runs 1 to 4 because it indexes the key bytes. An empty dictionary returns 0. WebTax
	''' switches between the customer's web rates and its normal rates.
	''' </summary>
	Public Function getSalesExcludeTaxes(SalesTaxNumber As Integer, CustomerDetail As CustomerDetail, SalesSegregatedTaxes As Dictionary(Of Integer, Long), WebTax As Boolean) As Long
		Dim dDefaultTaxTotal As Double = 0
		Dim lSalesTotal As Long
		For Each Sales As KeyValuePair(Of Integer, Long) In SalesSegregatedTaxes

			' Unpacks the key into the same four flag bytes that AddSalesToSegragatedTaxes packed.
			Dim theBits = System.BitConverter.GetBytes(Sales.Key)
			If theBits(SalesTaxNumber - 1) = 255 Then
				Dim dTmpRate As Double = 0
				' The divisor uses every tax flagged in the bucket, not only the requested one,
				' because the stored amount includes all of those taxes together.
				If theBits(0) = 255 Then dTmpRate += If(WebTax, CustomerDetail.WebTaxRatePercent, CustomerDetail.TaxRatePercent)
				If theBits(1) = 255 Then dTmpRate += If(WebTax, CustomerDetail.WebTaxRate2Percent, CustomerDetail.TaxRate2Percent)
				If theBits(2) = 255 Then dTmpRate += If(WebTax, CustomerDetail.WebTaxRate3Percent, CustomerDetail.TaxRate3Percent)
				If theBits(3) = 255 Then dTmpRate += If(WebTax, CustomerDetail.WebTaxRate4Percent, CustomerDetail.TaxRate4Percent)

				dDefaultTaxTotal += Sales.Value
				' The stored amount is treated as tax-inclusive and divided by one plus the summed
				' rates, so 1100 with rates 0.06 and 0.04 gives 1000. The Double result is rounded
				' back into the Long total for each bucket separately.
				lSalesTotal += (Sales.Value / (1 + dTmpRate))
			End If

		Next

		Return lSalesTotal
	End Function

	''' <summary>
	''' Setting a customer also loads its price list and product prices, so this must be assigned
	''' before any report pricing runs.
	''' </summary>
	Public Property Customer As FinancialEntity
		Set(value As FinancialEntity)

			_Customer = value
			' Looks up price lists by the customer's PriceListID and keeps the first match, or
			' Nothing when the ID matches none.
			_PriceLists.DBFind(PriceListList.DBFindEnum.ByID, _Customer.GetCustomerDetail().PriceListID)

			If _PriceLists.Count > 0 Then
				_PriceList = _PriceLists(0)
			Else
				_PriceList = Nothing
			End If

			' Loads the product prices for the same PriceListID, even when no price list was
			' found.
			_CustPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _Customer.GetCustomerDetail.PriceListID)
			'to calculate the sale price we need to account for the calculation method used in the price list.
			If _PriceList IsNot Nothing AndAlso (_PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkonPercentageAndTax Or _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkupPercentageAndTax) Then
				Throw New NotImplementedException("Sales Tax Report does not currently support Markon + Tax or Markup + Tax pricing methods")
			End If
			_CustomerDetail = _Customer.GetCustomerDetail
		End Set
		Get
			Return _Customer
		End Get
	End Property

	Public Property Products As ProductList
		Get
			Return _Products
		End Get
		Set(value As ProductList)
			_Products = value
			' The enumerator is taken when the list is assigned, so assigning a new list replaces
			' the enumerator as well.
			_ProductEnumerator = _Products.GetLockedEnumerator
		End Set
	End Property

	Public Property StartDate As DateTime
	Public Property EndDate As DateTime

	Public Property Title As String
		Get
			Title = _sTitle
		End Get
		Set(value As String)
			_sTitle = value
			' Keeps the generated document's name in step with the report title.
			Document.Name = value
		End Set
	End Property

	Public Property SubTitle As String

	''' <summary>
	''' Creates every collection empty before InitializeComponent, then clears the control fields so
	''' that only InitializeComponent assigns them.
	''' </summary>
	Public Sub New()
		_CustPrices = New ProductPriceList()
		_PriceLists = New PriceListList()
		_NonCollectInventoryDetails = New InventoryDetailList()
		_CollectInventoryDetails = New InventoryDetailList()
		_NonCollectCustomerInvoices = New TransactionList()
		_CollectCustomerInvoices = New TransactionList()
		' Collect and non-collect sales are bucketed separately, each keyed by the packed tax-flag
		' Integer.
		_NonCollectSalesSegregatedTaxes = New Dictionary(Of Integer, Long)()
		_CollectSalesSegregatedTaxes = New Dictionary(Of Integer, Long)()
		_iPageNumber = 0
		_sTitle = ""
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
		Label6 = Nothing
		Label8 = Nothing
		Line2 = Nothing
		Line3 = Nothing
		lblTitlePerPage = Nothing
		Label13 = Nothing
		Label15 = Nothing
		Label25 = Nothing
		Label26 = Nothing
		Label34 = Nothing
		lblCode = Nothing
		lblProduct = Nothing
		lblTax1Sales = Nothing
		lblQty = Nothing
		lblTax2Sales = Nothing
		lblTax3Sales = Nothing
		lblTax4Sales = Nothing
		lblSiteName = Nothing
		Line1 = Nothing
		lblPage = Nothing
		txtPageCount = Nothing
		lblPrintDate = Nothing
		TotalBox = Nothing
		lblBorder = Nothing
		lblTTLTax1 = Nothing
		lblTTLTax2 = Nothing
		lblTTLTax3 = Nothing
		lblTTLTax4 = Nothing
		lblSalesTax4 = Nothing
		lblSalesTax4Label = Nothing
		lblSalesTax3 = Nothing
		lblSalesTax3Label = Nothing
		lblSalesTax2 = Nothing
		lblSalesTax2Label = Nothing
		lblSalesTax = Nothing
		lblSalesTaxLabel = Nothing
		lblTaxTotalHeader = Nothing
		InitializeComponent()
	End Sub

	''' <summary>
	''' The sections are declared WithEvents so that handlers in this class can attach to their
	''' events with Handles clauses.
	''' </summary>
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
	Private WithEvents lblWebTax2Sales As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebTax3Sales As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebTax4Sales As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax4Label As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax3Label As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax2Label As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesTax1Label As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTTLWebTax1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTTLWebTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTTLWebTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTTLWebTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesRoundingAdj1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesRoundingAdj2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesRoundingAdj3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblWebSalesRoundingAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTotalWebTaxableAdj1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTotalWebTaxableAdj2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTotalWebTaxableAdj3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblTotalWebTaxableAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
