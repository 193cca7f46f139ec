' Builds a section report with one detail row per resident, listing that resident's preorders with
' item code, description, quantity and price, and ending with a grand total and a resident count.
' Before the report runs, the caller sets Residents (whose setter also creates the enumerator),
' Preorders, Products and the titles. FetchData advances through the residents. Detail_Format
' narrows the preorder list to the current resident, appends one line per order, and then removes
' the filter. ReportStart resets the running totals, which the detail and footer sections then
' build up.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports libLockdown.Globals

Public Class rptINVResDetailPreview
	Public _Residents As New FinancialEntityList
	Private _Resident As FinancialEntity
	''' <summary>
	''' Created only in the Residents setter, so Residents must be assigned before the report runs,
	''' because FetchData advances this enumerator.
	''' </summary>
	Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
	Private _Preorders As New libLockdown.PreorderList
	Private _Products As libLockdown.ProductList
	Private _TotalAmount As Long
	''' <summary>
	''' Incremented once per formatted resident, so it counts residents rather than individual
	''' preorders.
	''' </summary>
	Private _NumOrders As Long
	Private _iPageNumber As Long = 0


	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
		' The counter only advances here, so it is still zero while the first page header formats.
		_iPageNumber += 1

		ReportFooterSettings(Me.lblSiteName)

		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
	End Sub

	''' <summary>
	''' The grand total, order count and page number are reset here.
	''' </summary>
	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		_TotalAmount = 0
		_NumOrders = 0
		_iPageNumber = 0

		FormatHeader(Me.ReportHeader)
		FormatPageFooter(Me.PageFooter)
		FormatPageHeader(Me.PageHeader)

		_Preorders.ActivateFilter("", "OrderEntityID ASC", System.Data.DataViewRowState.CurrentRows)
	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
		Me.lblTitlePerPage.Text = _sTitle

		' The first page header always shows. Later headers follow the user's header/footer
		' option.
		If _iPageNumber = 0 Then
			Me.PageHeader.Visible = True
		Else
			Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
		End If

		If _iPageNumber > 0 Then
			Me.lblTitlePerPage.Visible = True
		End If
	End Sub

	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle

		If _sSubTitle.Length > 0 Then
			Me.lblSubTitle.Text = _sSubTitle
			Me.lblSubTitle.Visible = True
		Else
			Me.lblSubTitle.Visible = False
		End If
	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
		If _Resident IsNot Nothing Then
			Dim lTotalAmount As Long
			Dim lPaidAmount As Long
			Dim lAmount As Long
			Dim lQty As Long

			Me.lblID.Text = _Resident.ResidentIDString
			Me.lblName.Text = _Resident.Name

			' Only lAmount is used below. It becomes this resident's amount label and is added to
			' the grand total.
			_Preorders.GetTotals("OrderEntityID = " & _Resident.EntityID, 0, lTotalAmount, lPaidAmount, lAmount, lQty, True, False)

			' Each column is built by appending lines, so it must be emptied first or the previous
			' resident's lines would carry over.
			Me.txtComment.Text = ""
			Me.txtItemCode.Text = ""
			Me.txtQty.Text = ""
			Me.txtDescription.Text = ""
			Me.txtAmount.Text = ""

			' DeactivateFilter after the loop removes this filter before the next resident is
			' formatted.
			_Preorders.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "", System.Data.DataViewRowState.CurrentRows)
			Dim oProduct As libLockdown.Product
			Dim oPrice As ProductPrice
			For Each oTransaction As Preorder In _Preorders
				oProduct = _Products.Find(libLockdown.ProductList.FindEnum.ByProductID, oTransaction.ProductID)
				If oProduct Is Nothing Then
					oPrice = Nothing
				Else
					' The price comes from the price list for the order's customer site. An
					' unknown product leaves the price as Nothing.
					oPrice = GlobalSettings.GetCustomerPrices(oTransaction.CustomerSiteID).Find(libLockdown.ProductPriceList.FindEnum.ByProductID, oProduct.ProductID)
				End If

				' Every column gets exactly one line per preorder, even when blank, so the lines
				' stay aligned across the text boxes. For example, two orders where the second
				' product is unknown give a description of "X", "UNKNOWN" and an item code of
				' "code", "".
				If oProduct Is Nothing Then
					Me.txtDescription.Text &= "UNKNOWN" & vbCrLf
					Me.txtItemCode.Text &= vbCrLf
				Else
					Me.txtDescription.Text &= oProduct.ShortDescription & vbCrLf
					Me.txtItemCode.Text &= oProduct.OrderCode & vbCrLf
				End If

				Me.txtQty.Text &= oTransaction.Quantity & vbCrLf
				If oPrice Is Nothing Then
					Me.txtAmount.Text &= vbCrLf
				Else
					Me.txtAmount.Text &= MoneyFormat(oPrice.ResidentPrice) & vbCrLf
				End If
			Next
			_Preorders.DeactivateFilter()

			Me.lblAmount.Text = MoneyFormat(lAmount)
			_TotalAmount += lAmount

			_NumOrders += 1
		End If
	End Sub

	Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		' Setting EOF to True ends the detail rows. Clearing _Resident makes Detail_Format skip
		' any further call.
		If _ResidentEnumerator.MoveNext Then
			eArgs.EOF = False
			_Resident = _ResidentEnumerator.Current
		Else
			eArgs.EOF = True
			_Resident = Nothing
		End If
	End Sub

	Public WriteOnly Property SummaryOnly As Boolean
		Set(value As Boolean)
			If value Then
				Me.Line4.Visible = False
				Me.txtQty.Visible = False
				Me.txtItemCode.Visible = False
				Me.txtAmount.Visible = False
				Me.txtDescription.Visible = False
				' Shrinking the band removes the space used by the hidden multi-line columns. A
				' value of 0.582 restores it.
				Me.Detail.Height = 0.208
			Else
				Me.Line4.Visible = True
				Me.txtQty.Visible = True
				Me.txtItemCode.Visible = True
				Me.txtAmount.Visible = True
				Me.txtDescription.Visible = True
				Me.Detail.Height = 0.582
			End If
		End Set
	End Property

	Public Property Preorders As libLockdown.PreorderList
		Get
			Return _Preorders
		End Get
		Set(value As libLockdown.PreorderList)
			_Preorders = value
		End Set
	End Property

	Public Property Residents As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(value As FinancialEntityList)
			_Residents = value
			' Assigning a new list restarts enumeration from that list's beginning.
			_ResidentEnumerator = CType(_Residents.GetEnumerator(), FinancialEntityList.EntityEnumerator)
		End Set
	End Property

	Public Property Products As libLockdown.ProductList
		Get
			Return _Products
		End Get
		Set(value As libLockdown.ProductList)
			_Products = value
		End Set
	End Property

	Public Property Title As String
		Get
			Return _sTitle
		End Get
		Set(value As String)
			_sTitle = value
			' The document name follows the title as well.
			Me.Document.Name = value
		End Set
	End Property

	Public Property SubTitle As String
		Get
			Return _sSubTitle
		End Get
		Set(value As String)
			_sSubTitle = value
		End Set
	End Property

	Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
		Me.lblTotalAmount.Text = MoneyFormat(_TotalAmount)
		Me.lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
	End Sub

End Class
