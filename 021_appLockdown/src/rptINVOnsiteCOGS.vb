' Builds a cost-of-goods report for one customer site, with one detail row per product group and
' retail and wholesale columns. ReportStart runs first: it loads account balances as of the start
' and end dates, fills per-product retail and wholesale unit price maps, and totals the customer's
' posted invoice sales. FetchData then walks the site's product groups in PrintPriority order.
' Detail_Format computes each group's beginning, received and ending inventory value, and adds
' them into running totals that ReportFooter_Format prints. Customer, Inventory, StartDate and
' EndDate must be set before the report runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports clDatabase

Public Class rptINVOnsiteCOGS
	Private _ProductGroup As ProductGroup
	Private _GroupEnumerator As ProductGroupList.ProductGroupsEnumerator

	Private _InvoiceDetails As New InventoryDetailList
	Private _Invoices As TransactionList
	Private _NumOrders As Long
	Private _OrderSubtotal As Long
	Private _OrderResSubtotal As Integer
	Private _OrderTaxes As Long
	Private _OrderTotal As Long
	Private _OrderItemCount As Long

	''' <summary>
	''' Set through CustomerName and shown only in the report header.
	''' </summary>
	Private _CustomerName As String			''''' Customer Name printed in the Report Header
	Private _WholesaleVisible As Boolean = True

	Public _InventoryLocations As FinancialEntityList
	Public StartDate As DateTime
	Public EndDate As DateTime
	Private _Inventory As FinancialEntity

	Private _InvProducts As New InventoryProductList
	Private _InvProduct As InventoryProduct
	Public UseCurrentWholesale As Boolean

	''' <summary>
	''' Unit prices keyed by ProductID, filled once per product in ReportStart and read in
	''' Detail_Format; the wholesale map is only filled when UseCurrentWholesale is set.
	''' </summary>
	Private _RetailPrices As New Hashtable
	Private _WholesalePrices As New Hashtable
	Private _Prices As New ProductPriceList
	Private _Customer As FinancialEntity
	Private _CustomerDetail As CustomerDetail
	Private _Products As New ProductList
	Private _VendorProducts As New VendorProductList

	''' <summary>
	''' Both hold account changes since a cutoff date; subtracting them from a current balance gives
	''' the balance at StartDate or at EndDate.
	''' </summary>
	Private _BeginAccountChanges As New AccountChanges
	Private _EndAccountChanges As New AccountChanges
	Private _ProductAccounts As New AccountList

	Private _ProductQtyAccounts As New AccountList
	Private _ReceiptTransactions As New TransactionList

	''' <summary>
	''' Customer invoice totals for the date range, set in ReportStart; net sales is the divisor for
	''' every COG percentage.
	''' </summary>
	Private _CustomerSales As Integer
	Private _CustomerSalesWithTax As Integer
	Private _CustomerTaxes As Integer

	Private _Shade As Boolean
	Private _BeginningWholesaleTotal As Integer
	Private _BeginningRetailTotal As Integer
	Private _EndingWholesaleTotal As Integer
	Private _EndingRetailTotal As Integer
	Private _ReceivingWholesaleTotal As Integer
	Private _ReceivingRetailTotal As Integer

	''' <summary>
	''' The percent totals are sums of per-group percentages that all share the same divisor, so
	''' they equal total COG over net sales.
	''' </summary>
	Private _WholesaleCOGTotal As Integer
	Private _RetailCOGTotal As Integer
	Private _WholesaleCOGPercentTotal As Double
	Private _RetailCOGPercentTotal As Double

	Public Property Customer() As FinancialEntity
		Get
			Return _Customer
		End Get

		Set(ByVal Value As FinancialEntity)
			' Setting the customer also loads its detail record and its price list's prices, which
			' ReportStart uses as a retail price fallback, so this must be set before the report
			' starts.
			_Customer = Value
			If _Customer IsNot Nothing Then
				Dim _CustomerDetailList As New CustomerDetailList
				_CustomerDetailList.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _Customer.EntityID)
				If _CustomerDetailList.Count > 0 Then _CustomerDetail = _CustomerDetailList(0)
				_Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _Customer.GetPricelist.PriceListID)

			End If
		End Set
	End Property

	Public Property Inventory() As FinancialEntity
		Get
			Return _Inventory
		End Get

		Set(ByVal Value As FinancialEntity)
			_Inventory = Value
			' Loads this inventory's products, which ReportStart searches for each product's
			' Vendor1ID when UseCurrentWholesale is set.
			_InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
		End Set
	End Property

	Public Property CustomerName() As String
		Get
			Return _CustomerName
		End Get

		Set(ByVal Value As String)
			_CustomerName = Value
		End Set
	End Property

	Private _sTitle As String = ""
	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal value As String)
			_sTitle = value
			' Also names the rendered document.
			Document.Name = value
		End Set
	End Property
	Private _sSubTitle As String = ""
	Public Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set(ByVal value As String)
			_sSubTitle = value
		End Set
	End Property
	Public Sub New()
		InitializeComponent()
	End Sub

	Private _iPageNumber As Long = 0

	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
		' The footer formats after the header on each page, so the header sees 0 on page one and
		' the page count afterwards.
		_iPageNumber += 1
		ReportFooterSettings(lblSiteName)
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)
		' Counters are reset here so a rerun of the same report instance starts from page 1.
		_NumOrders = 0
		_iPageNumber = 0

		' This must be done in the report start in order
		' for the DataViewRowState to filter out deleted groups
		Globals.GlobalSettings.SiteProductGroups.ActivateFilter("", "PrintPriority ASC", DataViewRowState.CurrentRows)

		' The enumerator is taken after the filter is active, so FetchData only walks current
		' groups in PrintPriority order; ReportEnd removes the filter again.
		_GroupEnumerator = Globals.GlobalSettings.SiteProductGroups.GetEnumerator

		' Determine account balances
		_BeginAccountChanges.SinceDate = StartDate
		_EndAccountChanges.SinceDate = EndDate

		' All three account types are gathered into one list, and Detail_Format looks up each type
		' in it per product and location.
		_ProductAccounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_CUSTOMERSITE_SALES)
		_ProductAccounts.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES)
		_ProductAccounts.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.EXPENSE_COGS)

		_BeginAccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 99)
		_EndAccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 99)

		' Changes are loaded for each gathered account, so GetBalanceChangeByID can answer for any
		' of them in Detail_Format.
		For Each _ProductAccount As Account In _ProductAccounts
			_EndAccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, _ProductAccount.AccountID, 0)
			_BeginAccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, _ProductAccount.AccountID, 0)
		Next

		_EndAccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)
		_BeginAccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

		Dim _Details As New InventoryDetailList()
		Dim _Customers As New FinancialEntityList()

		_Products.DBFind(True, ProductList.DBFindEnum.All, 0)

		_VendorProducts.DBFind(VendorProductList.DBFindEnum.All, 0)

		For Each _Product As Product In _Products

			' Wholesale unit price is the price from the product's first vendor divided by pieces
			' per unit, for example 24.00 for 12 pieces gives 2.00; it is 0 when the vendor or its
			' product row is absent or pieces per unit is 0.
			If UseCurrentWholesale Then
				Dim VendorProduct As VendorProduct
				Dim _InvProduct As InventoryProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)

				_Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _InvProduct.Vendor1ID)
				If _Customers.Count > 0 Then
					' The filter narrows the vendor products to this vendor, so the ProductID
					' lookup returns this vendor's row.
					_VendorProducts.ActivateFilter("EntityID = " & _Customers(0).EntityID, "", DataViewRowState.CurrentRows)
					VendorProduct = _VendorProducts.Find(VendorProductList.FindEnum.ByProductID, _Product.ProductID, True)
					If VendorProduct IsNot Nothing AndAlso VendorProduct.SalePiecesPerUnit <> 0 Then
						_WholesalePrices.Add(_Product.ProductID, VendorProduct.VendorPrice / VendorProduct.SalePiecesPerUnit)
					Else
						_WholesalePrices.Add(_Product.ProductID, 0)
					End If
				Else
					_WholesalePrices.Add(_Product.ProductID, 0)
				End If
			End If

			' Retail unit price comes from the first inventory detail after EndDate, otherwise the
			' nearest one on or before it, otherwise the customer price list's resident price,
			' otherwise 0.
			_Details.DBFind(True, InventoryDetailList.DBFindEnum.ProductNearestAfterDate, _Product.ProductID, EndDate)
			If _Details.Count = 0 Then	' Get most recent on/before the date
				_Details.DBFind(True, InventoryDetailList.DBFindEnum.ProductNearestBeforeDate, _Product.ProductID, EndDate)
				If _Details.Count = 0 Then ' Must not be anything before the cutoff. Get price from current Price List
					Dim _Price As ProductPrice

					_Price = _Prices.Find(ProductPriceList.FindEnum.ByProductID, _Product.ProductID)
					If _Price Is Nothing Then
						_RetailPrices.Add(_Product.ProductID, 0)
					Else
						_RetailPrices.Add(_Product.ProductID, _Price.ResidentPrice)
					End If
				Else	' Get the price from the last item in the list
					_RetailPrices.Add(_Product.ProductID, _Details(0).ResidentPrice)
				End If
			Else	' Get the price from the first item in the list
				_RetailPrices.Add(_Product.ProductID, _Details(0).ResidentPrice)
			End If
		Next

		' Receipts for the period; the first call passes True and the second False, and
		' Detail_Format later filters this list by ProductID.
		_ReceiptTransactions.DBFind(True, TransactionList.DBFindEnum.FindByMajorMinorType, 0, 0, StartDate, EndDate)
		_ReceiptTransactions.DBFind(False, TransactionList.DBFindEnum.FindByMajor, 0, 0, StartDate, EndDate)

		Dim Transactions As New TransactionList()
		Dim TransDetails As New InventoryDetailList
		' Requires Customer to be set; each posted invoice's details are loaded into TransDetails
		' so they can be totalled together.
		Transactions.DBFind(TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityID, _Customer.EntityID, 0, StartDate, EndDate)
		For Each Trans As Transaction In Transactions
			TransDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
		Next

		Dim SalesTotal As Integer
		Dim TaxTotal As Integer
		Dim SalesWithTaxTotal As Integer
		Dim ItemCount As Integer
		' The totals come back through the ByRef arguments and are kept for the percentages and
		' the footer.
		TransDetails.GetResidentTotals("", SalesTotal, TaxTotal, SalesWithTaxTotal, ItemCount, True)
		_CustomerSales = SalesTotal
		_CustomerSalesWithTax = SalesWithTaxTotal
		_CustomerTaxes = TaxTotal
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle
		' On the first page the header always shows; later pages follow the user's header and
		' footer option.
		If (_iPageNumber = 0) Then
			PageHeader.Visible = True
		Else
			PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
		End If
		If (_iPageNumber > 0) Then lblTitlePerPage.Visible = True

	End Sub

	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle
		lblCustomerName.Text = _CustomerName
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If

	End Sub

	''' <summary>
	''' Each call fills one row for the group FetchData just selected; it is skipped once the
	''' enumerator is exhausted.
	''' </summary>
	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
		If _ProductGroup Is Nothing Then Return

		Dim _BeginWholesale As Integer
		Dim _BeginRetail As Integer
		Dim _EndWholesale As Integer
		Dim _EndRetail As Integer
		Dim _ReceivedWholesale As Integer
		Dim _ReceivedRetail As Integer

		If _Shade Then
			Detail.BackColor = Color.FromArgb(240, 240, 240)
		Else
			Detail.BackColor = Color.White
		End If

		' Rows alternate starting with white, since _Shade begins False.
		_Shade = Not _Shade

		lblName.Text = _ProductGroup.Name

		' Sum the groups receivables and beginning and ending balances
		_Products.ActivateFilter("GroupID = " & _ProductGroup.GroupID)
		For Each _Product As Product In _Products
			For Each _Location As FinancialEntity In _InventoryLocations
				Dim _ProductAccount As Account
				Dim _ProductAccountQty As Account

				' Determine wholesale
				If UseCurrentWholesale = False Then
					_ProductAccount = _ProductAccounts.Find(AccountList.AccountType.INCOME_CUSTOMERSITE_SALES, _Location, Nothing, _Product.ProductID)
					If _ProductAccount IsNot Nothing Then
						_BeginWholesale += _ProductAccount.Balance - _BeginAccountChanges.GetBalanceChangeByID(_ProductAccount.AccountID, _ProductAccount.IsDebitBalance)
						_EndWholesale += _ProductAccount.Balance - _EndAccountChanges.GetBalanceChangeByID(_ProductAccount.AccountID, _ProductAccount.IsDebitBalance)
					End If

					_ProductAccount = _ProductAccounts.Find(AccountList.AccountType.EXPENSE_COGS, _Location, Nothing, _Product.ProductID)
					If _ProductAccount IsNot Nothing Then
						_ReceivedWholesale += _BeginAccountChanges.GetBalanceChangeByID(_ProductAccount.AccountID, _ProductAccount.IsDebitBalance) - _EndAccountChanges.GetBalanceChangeByID(_ProductAccount.AccountID, _ProductAccount.IsDebitBalance)
					End If
				End If

				' The quantity account's balance at each date is multiplied by the retail unit
				' price, and by the wholesale unit price when UseCurrentWholesale is set.
				_ProductAccountQty = _ProductAccounts.Find(AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES, _Location, Nothing, _Product.ProductID)

				If _ProductAccountQty IsNot Nothing Then
					_BeginRetail += (_ProductAccountQty.Balance - _BeginAccountChanges.GetBalanceChangeByID(_ProductAccountQty.AccountID, _ProductAccountQty.IsDebitBalance)) * _RetailPrices(_Product.ProductID)
					_EndRetail += (_ProductAccountQty.Balance - _EndAccountChanges.GetBalanceChangeByID(_ProductAccountQty.AccountID, _ProductAccountQty.IsDebitBalance)) * _RetailPrices(_Product.ProductID)
					If UseCurrentWholesale Then
						_BeginWholesale += (_ProductAccountQty.Balance - _BeginAccountChanges.GetBalanceChangeByID(_ProductAccountQty.AccountID, _ProductAccountQty.IsDebitBalance)) * _WholesalePrices(_Product.ProductID)
						_EndWholesale += (_ProductAccountQty.Balance - _EndAccountChanges.GetBalanceChangeByID(_ProductAccountQty.AccountID, _ProductAccountQty.IsDebitBalance)) * _WholesalePrices(_Product.ProductID)
					End If
				End If
			Next

			' Voided receipts are skipped; each remaining receipt adds its quantity times the unit
			' price.
			_ReceiptTransactions.ActivateFilter("ProductID = " & _Product.ProductID)
			Dim _ReceiptDetail As Transaction
			For Each _ReceiptDetail In _ReceiptTransactions
				If _ReceiptDetail.IsVoided = False Then
					_ReceivedRetail += _ReceiptDetail.Qty * _RetailPrices(_Product.ProductID)

					If UseCurrentWholesale Then
						_ReceivedWholesale += _ReceiptDetail.Qty * _WholesalePrices(_Product.ProductID)
					End If
				End If
			Next
		Next

		_BeginningWholesaleTotal += _BeginWholesale
		_BeginningRetailTotal += _BeginRetail
		_EndingWholesaleTotal += _EndWholesale
		_EndingRetailTotal += _EndRetail
		_ReceivingRetailTotal += _ReceivedRetail
		_ReceivingWholesaleTotal += _ReceivedWholesale

		' COG is beginning plus received minus ending, for example 500 + 200 - 300 = 400.
		_WholesaleCOGTotal += _BeginWholesale + _ReceivedWholesale - _EndWholesale
		_RetailCOGTotal += _BeginRetail + _ReceivedRetail - _EndRetail

		' Percent of net sales, for example 400 / 1000 * 100 gives 40.0; with no sales the row
		' shows 0 and the totals are unchanged.
		If _CustomerSales > 0 Then
			_WholesaleCOGPercentTotal += (_BeginWholesale + _ReceivedWholesale - _EndWholesale) / _CustomerSales * 100
			_RetailCOGPercentTotal += (_BeginRetail + _ReceivedRetail - _EndRetail) / _CustomerSales * 100
			lblRetailPercent.Text = FormatNumber((_BeginRetail + _ReceivedRetail - _EndRetail) / _CustomerSales * 100, 1, TriState.True)
			lblWholesalePercent.Text = FormatNumber((_BeginWholesale + _ReceivedWholesale - _EndWholesale) / _CustomerSales * 100, 1, TriState.True)
		Else
			_WholesaleCOGPercentTotal += 0
			_RetailCOGPercentTotal += 0
			lblRetailPercent.Text = 0
			lblWholesalePercent.Text = 0
		End If

		'Amounts
		lblBeginningWholesale.Text = MoneyFormat(_BeginWholesale)
		lblEndingWholesale.Text = MoneyFormat(_EndWholesale)
		lblWholesaleCOG.Text = MoneyFormat(_BeginWholesale + _ReceivedWholesale - _EndWholesale)
		lblBeginningRetail.Text = MoneyFormat(_BeginRetail)
		lblEndingRetail.Text = MoneyFormat(_EndRetail)
		lblRetailCOG.Text = MoneyFormat(_BeginRetail + _ReceivedRetail - _EndRetail)
		lblReceivingWholesale.Text = MoneyFormat(_ReceivedWholesale)
		lblReceivingRetail.Text = MoneyFormat(_ReceivedRetail)

	End Sub

	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

		' Each successful MoveNext yields one detail row; setting EOF ends the detail section and
		' leaves _ProductGroup as Nothing.
		If _GroupEnumerator.MoveNext = True Then
			eArgs.EOF = False
			_ProductGroup = _GroupEnumerator.Current
		Else
			eArgs.EOF = True
			_ProductGroup = Nothing
		End If

	End Sub

	''' <summary>
	''' Group totals from Detail_Format are printed here, so this depends on every detail row having
	''' been formatted first.
	''' </summary>
	Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
		'Totals
		lblBeginningWholesaleTotal.Text = MoneyFormat(_BeginningWholesaleTotal)
		lblBeginningRetailTotal.Text = MoneyFormat(_BeginningRetailTotal)
		lblReceivingRetailTotal.Text = MoneyFormat(_ReceivingRetailTotal)
		lblReceivingWholesaleTotal.Text = MoneyFormat(_ReceivingWholesaleTotal)
		lblEndingRetailTotal.Text = MoneyFormat(_EndingRetailTotal)
		lblEndingWholesaleTotal.Text = MoneyFormat(_EndingWholesaleTotal)
		lblWholesaleCOGTotal.Text = MoneyFormat(_WholesaleCOGTotal)
		lblRetailCOGTotal.Text = MoneyFormat(_RetailCOGTotal)

		lblWholesalePercentTotal.Text = FormatNumber(_WholesaleCOGPercentTotal, 1, TriState.True)
		lblRetailPercentTotal.Text = FormatNumber(_RetailCOGPercentTotal, 1, TriState.True)

		'Lower
		lblTotalSales.Text = MoneyFormat(_CustomerSalesWithTax)
		lblTaxes.Text = "-" & MoneyFormat(_CustomerTaxes)
		lblNetSales.Text = MoneyFormat(_CustomerSales)
		lblFooterBegInv.Text = MoneyFormat(_BeginningRetailTotal)
		lblPurchases.Text = MoneyFormat(_ReceivingRetailTotal)
		lblFooterEndInv.Text = MoneyFormat(_EndingRetailTotal)
		lblProductSold.Text = MoneyFormat(_RetailCOGTotal)
		' The footer COG percentage uses the wholesale percent total.
		lblCOGPercent.Text = FormatNumber(_WholesaleCOGPercentTotal, 1, TriState.True)


	End Sub

	Private Sub rptINVGroupSales_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
		' Undoes the filter set in ReportStart on the shared site product group list.
		Globals.GlobalSettings.SiteProductGroups.DeactivateFilter()
	End Sub

End Class
