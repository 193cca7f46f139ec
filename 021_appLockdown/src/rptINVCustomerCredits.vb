' Builds a per-customer credit report: the FetchData handler walks the customer list one record at
' a time, and Detail_Format sums that customer's transaction amounts. When ShowCOGS is on, it also
' adds a cost-of-goods figure taken from each transaction's inventory detail lines. Customers
' whose summed amount is nonzero add to running totals, which the report footer prints. Customers
' must be assigned before the report runs, because only that setter creates the enumerator that
' FetchData advances. ShowCOGS must be set before ReportStart, because the COGS label visibility
' is fixed there.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls

Public Class rptINVCustomerCredits
	Inherits SectionReport

#Region " Member Variables "
	Public _Transactions As New libLockdown.TransactionList
	Private _Transaction As Transaction

	Public _Customers As New FinancialEntityList
	Private _Customer As FinancialEntity
	''' <summary>
	''' Created only by the Customers setter and advanced once per detail record by FetchData.
	''' </summary>
	Private _CustomerEnumerator As FinancialEntityList.EntityEnumerator
	''' <summary>
	''' These three totals are added to only in Detail_Format, and only for customers whose amount
	''' is nonzero; ReportFooter_Format prints them.
	''' </summary>
	Private _TotalAmount As Long
	Private _TotalCustomers As Long
	Private _TotalCOGS As Long

	Private _ShowCOGS As Boolean = False

	''' <summary>
	''' Reset to zero at ReportStart and raised in each page footer, so the first page header is
	''' formatted while it is still 0.
	''' </summary>
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

#End Region

#Region "Implemented Properties"
	Public Property ShowCOGS() As Boolean
		Get
			Return _ShowCOGS
		End Get
		Set (ByVal value As Boolean)
			_ShowCOGS = value
		End Set
	End Property

	Public Property Transactions As TransactionList 
		Get
			Return Me._Transactions
		End Get
		Set (ByVal value As TransactionList)
			Me._Transactions = value
		End Set
	End Property

	Public Property Customers() As FinancialEntityList
		Get
			Return _Customers
		End Get
		Set (ByVal Value As FinancialEntityList)
			Me._Customers = Value
			' Assigning a new list restarts the walk from its first customer.
			_CustomerEnumerator = _Customers.GetEnumerator
		End Set
	End Property

	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set (ByVal Value As String)
			_sTitle = Value
			' The report document's name follows the title too.
			Me.Document.Name = Value 
		End Set
	End Property

	Public Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set (ByVal Value As String)
			_sSubTitle = Value
		End Set
	End Property

#End Region

	Public Sub New()
		MyBase.New()

		InitializeComponent()
	End Sub

	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
		' Counted before the label is built, so the first page shows 1.
		_iPageNumber += 1

		ReportFooterSettings(lblSiteName)

		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		_iPageNumber = 0

		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)

		' The COGS column labels are shown or hidden once for the whole run from the current
		' ShowCOGS value.
		lblCOGS.Visible = _ShowCOGS
		lblCOGSFTR.Visible = _ShowCOGS
		lblCOGSHDR.Visible = _ShowCOGS
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle

		' The header on the first page always shows; later page headers follow the user's
		' header/footer option.
		If _iPageNumber = 0 Then
			PageHeader.Visible = True
		Else
			PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
		End If

		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If

	End Sub

	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
		lblTitle.Text = Me._sTitle
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If

	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		Dim amount As Integer

		If Not _Customer Is Nothing Then
			Dim oInventoryDetailList As New InventoryDetailList
			Dim oInventoryDetail As InventoryDetail
			Dim oProductList As New ProductList
			Dim oProduct As Product
			Dim oInventoryProduct As InventoryProduct
			Dim oInventoryProductList As New InventoryProductList
			Dim qtyBack As Integer = 0
			Dim totalQty As Integer = 0
			Dim totalCOGS As Integer = 0
			Dim sWhere As String

			' Narrows the shared transaction list to the current customer, so the loop below
			' visits only that customer's rows.
			Transactions.ActivateFilter("PrimaryEntityID = " & _Customer.EntityID, "", DataViewRowState.CurrentRows)

			For Each _Transaction In Transactions
				' Transactions posted before the upgrade date keep their lines as Type 4 details;
				' later ones use Type 5.
				If _Transaction.DatePosted < GlobalSettings.UserOptions.Version5UpgradeDate Then
					sWhere = "Type=4"
				Else
					sWhere = "Type=5"
				End If
				oInventoryDetailList.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _Transaction.TransactionID)
				oInventoryDetailList.ActivateFilter(sWhere, "", DataViewRowState.CurrentRows)
				For Each oInventoryDetail In oInventoryDetailList
					oProductList.DBFind(True, ProductList.DBFindEnum.ByProductID, oInventoryDetail.ProductID)
					If oProductList.Count > 0 Then
						oProduct = oProductList(0)
						oInventoryProductList.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, oProduct.ProductID)
						' Keeps only the stock row for the inventory the transaction belongs to,
						' and the first match is used for LastCost.
						oInventoryProductList.ActivateFilter("InventoryID = " & _Transaction.InventoryID, "", DataViewRowState.CurrentRows)
						oInventoryProduct = oInventoryProductList(0)
					End If
					If Not oProduct Is Nothing Then
						If oInventoryDetail.ProductID = oProduct.ProductID Then

							' Each line's QtyOrdered replaces the previous value rather than
							' adding to it, so the visibility and cost steps below use this line's
							' quantity only.
							qtyBack = oInventoryDetail.QtyOrdered
							totalQty = oInventoryDetail.QtyOrdered
						End If

						If qtyBack = 0 Then
							Detail.Visible = False
						Else
							Detail.Visible = True

							If _ShowCOGS Then

								If oProduct.IsKit Then

									Dim oKitProductsList As New KitProductsList
									Dim productsList As New ProductList
									Dim oKitProducts As KitProducts
									Dim kitProduct As Product

									productsList.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)

									oKitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, oProduct.ProductID)
									For Each oKitProducts In oKitProductsList
										kitProduct = productsList.Find(ProductList.FindEnum.ByProductID, oKitProducts.PartProductID)
										' For each part row of a kit, this adds qtyBack times the
										' kit's own LastCost times the part quantity; for example,
										' qty 2, LastCost 5 and part Qty 3 add 30.
										totalCOGS = totalCOGS + (qtyBack * (oInventoryProduct.LastCost * oKitProducts.Qty))
									Next


								Else
									' For a plain product, cost is LastCost times the quantity, so
									' LastCost 4 on 3 units adds 12.
									totalCOGS = totalCOGS + (oInventoryProduct.LastCost * qtyBack)
								End If

							End If

						End If

					End If
				Next oInventoryDetail

				'Always add at least the Purchased price to the amount
				amount = amount + _Transaction.ClrAmount

			Next _Transaction

			lblAmount.Text = MoneyFormat(amount)
			lblCOGS.Text = MoneyFormat(totalCOGS)

			lblName.Text = _Customer.Name

			' A customer whose amounts sum to zero is hidden and left out of the totals and the
			' account count, even if it had cost lines.
			If amount = 0 Then
				Detail.Visible = False
			Else
				Detail.Visible = True

				_TotalAmount += amount
				_TotalCustomers += 1
				_TotalCOGS += totalCOGS
			End If


		End If

	End Sub

	Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		' Returning EOF ends the detail loop; clearing _Customer makes any further detail
		' formatting skip its work.
		If _CustomerEnumerator.MoveNext Then
			eArgs.EOF = False
			_Customer = _CustomerEnumerator.Current
		Else
			eArgs.EOF = True
			_Customer = Nothing
		End If
	End Sub

	Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
		lblTotalAmount.Text = MoneyFormat(_TotalAmount)
		' Counts only the customers whose summed amount was nonzero.
		lblCustomerCount.Text = _TotalCustomers.ToString & " Accounts"
		lblCOGSFTR.Text = MoneyFormat(_TotalCOGS)
	End Sub

End Class
