' Prints one row per customer showing a single product's site and resident prices, taken from that
' customer's price list. Assigning Customers creates the enumerator that FetchData advances; each
' step stores the current customer, and Detail_Format then reads that customer's prices. A
' customer without a price list, without a price for the product, or with an inactive price gets a
' hidden row. The page counter is reset at report start and advanced by the page footer.
Imports libLockdown

Partial Public Class rptINVSingleItemPrice
	Public _Customers As FinancialEntityList = New FinancialEntityList
	Public Property Customers As FinancialEntityList
		Set(value As FinancialEntityList)
			_Customers = value
			' FetchData relies on this enumerator, so Customers must be assigned before the report
			' runs.
			_CustomerEnumerator = _Customers.GetEnumerator
		End Set
		Get
			Return _Customers
		End Get
	End Property

	Private _Customer As FinancialEntity
	Private _CustomerEnumerator As FinancialEntityList.EntityEnumerator

	Private _Prices As ProductPriceList = New ProductPriceList
	Private _ProductID As Integer
	Public Property ProductID As Integer
		Set(value As Integer)
			_ProductID = value
		End Set
		Get
			Return _ProductID
		End Get
	End Property

	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Public Property Title As String
		Set(value As String)
			_sTitle = value
			' The title is also used as the report document's name.
			Me.Document.Name = value
		End Set
		Get
			Return _sTitle
		End Get
	End Property

	Private _sSubTitle As String = ""
	Public Property SubTitle As String
		Set(value As String)
			_sSubTitle = value
		End Set
		Get
			Return _sSubTitle
		End Get
	End Property

	Public Sub New()
		MyBase.New()

		'This call is required by the designer.
		InitializeComponent()

	End Sub

	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
		' ReportStart resets the counter to 0, so the first footer reads "Page 1 of ".
		_iPageNumber += 1
		ReportFooterSettings(lblSiteName)
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub

	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
		_iPageNumber = 0
		FormatHeader(Me.ReportHeader)
		FormatPageFooter(Me.PageFooter)
		FormatPageHeader(Me.PageHeader)
	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle
		' The footer has not yet counted the current page, so 0 means the first page's header.
		' That header is always shown; later headers follow the user option.
		If _iPageNumber = 0 Then
			Me.PageHeader.Visible = True
		Else
			Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
		End If

		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If

	End Sub

	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If

	End Sub

	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		If Not _Customer Is Nothing Then
			Me.Detail.Visible = True
			lblName.Text = _Customer.Name
			Dim oList As PriceList = _Customer.GetPricelist
			' If the customer has no regular price list, the bulk price list is used instead.
			If oList Is Nothing Then oList = _Customer.GetBulkPricelist
			If Not oList Is Nothing Then
				' The price rows are reloaded for each customer's list before the product is
				' looked up.
				_Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, oList.PriceListID)
				Dim oPrice As ProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, _ProductID)
				If Not oPrice Is Nothing Then
					If oPrice.IsActive Then
						lblSitePrice.Text = MoneyFormat(oPrice.SitePrice)
						lblResidentPrice.Text = MoneyFormat(oPrice.ResidentPrice)
					Else
						Me.Detail.Visible = False
					End If
				Else
					Me.Detail.Visible = False
				End If
			Else
				Me.Detail.Visible = False
			End If
		End If
	End Sub

	Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
		' When the list is exhausted, EOF ends the report and clearing _Customer makes
		' Detail_Format skip its work.
		If _CustomerEnumerator.MoveNext Then
			eArgs.EOF = False
			_Customer = _CustomerEnumerator.Current
		Else
			eArgs.EOF = True
			_Customer = Nothing
		End If
	End Sub
End Class
