' Prints one invoice summary per customer for a date range. Assigning Customers loads every
' customer's invoices and their details. ReportStart loads the customer details, price lists,
' product prices and contacts that later sections look up. FetchData then steps through the
' customers one row at a time. For each row, Detail_Format totals that customer's invoices into
' orders and credits and adds them to report-wide sums that GroupFooter1 prints. dtStart, dtEnd
' and the view properties must be set before Customers, because its setter queries with them.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class rptINVMasterInvoice

	Private _Invoice As New libLockdown.Transaction
	Private _Invoices As New libLockdown.TransactionList
	Private _InventoryDetails As New libLockdown.InventoryDetailList
	Private _Customer As libLockdown.FinancialEntity
	Private _Customers As libLockdown.FinancialEntityList
	Private _CustomersEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
	Private _CustomerContacts As New libLockdown.ContactList
	Private _CustomerDetails As New libLockdown.CustomerDetailList
	Private _PriceLists As New libLockdown.PriceListList
	Private _ProductPrices As New libLockdown.ProductPriceList
	''' <summary>
	''' Running sums over every customer formatted so far, fed by Detail_Format and printed by
	''' GroupFooter1; the subtotal shown there is _CompleteTotal minus _CompleteTax.
	''' </summary>
	Private _CompleteTotal As Int64
	Private _CompleteTax As Int64

	''' <summary>
	''' Read only by the Customers setter, so they must be set before Customers is assigned.
	''' </summary>
	Public dtStart As Date
	Public dtEnd As Date
	Public IncludeCredits As Boolean = False
	''' <summary>
	''' Passed, with the three views below, to each DBFindInvoices call in the Customers setter.
	''' </summary>
	Friend Property ViewCredits As modReports.CreditView = modReports.CreditView.ShowAll
	Friend Property CollectView As modReports.CollectView
	Friend Property IndigentView As modReports.IndigentView
	Friend Property VendingView As modReports.VendingView

	Public Property Customers() As libLockdown.FinancialEntityList
		Get
			Return _Customers
		End Get
		Set(ByVal Value As libLockdown.FinancialEntityList)
			Dim CustomerTransactions As libLockdown.TransactionList
			Dim InventoryCustomers As libLockdown.FinancialEntityList

			_Customers = Value
			' FetchData advances this enumerator, so Customers must be assigned before the report
			' runs.
			_CustomersEnumerator = CType(_Customers.GetEnumerator, libLockdown.FinancialEntityList.EntityEnumerator)
			CustomerTransactions = New libLockdown.TransactionList
			InventoryCustomers = New libLockdown.FinancialEntityList
			' The loop variable is the _Customer field itself, so after this setter it holds the
			' last customer until FetchData replaces it.
			For Each _Customer In _Customers
				' Every customer's invoices go into the one _Invoices list; Detail_Format later
				' narrows it with a PrimaryEntityID filter per customer.
				_Invoices.DBFindInvoices(False, dtStart, dtEnd, CInt(_Customer.EntityID), IndigentView, CollectView, ViewCredits, VendingView)
			Next
			InventoryCustomers.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Inventory, True)
			CustomerTransactions.CopyInto(_Invoices.BaseDataset, "InventoryID IN " & InventoryCustomers.BuildEntityIDListString, DataViewRowState.CurrentRows)
			' Called once, after every customer's invoices have been gathered.
			_Invoices.LoadDetailList()

		End Set
	End Property

	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' Keeps the document name in step with the title.
			Me.Document.Name = Value
		End Set
	End Property

	Public Property SubTitle As String

	Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	''' <summary>
	''' Counts formatted page footers; ReportStart resets it so a rerun starts at page 1.
	''' </summary>
	Dim _iPageNumber As Int64 = 0
	Private _sTitle As String = ""

	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

		_iPageNumber += 1

		modPrinting.ReportFooterSettings(lblSiteName)

		lblPage.Text = "Page " & _iPageNumber & " of "    'Page n of N - Starting To Determine Page Count
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

		PageFooter.Visible = True

	End Sub

	''' <summary>
	''' Each lookup depends on the previous one: customer details by the customers' IDs, price lists
	''' by those details' price list IDs, then product prices by those price lists. Reordering these
	''' calls would query with empty ID lists.
	''' </summary>
	Private Sub rptProductInvoices_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart

		_iPageNumber = 0

		lblPeriod.Text = SubTitle
		' GroupFooter1 looks up remit contacts in this list.
		_CustomerContacts.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityID, 0)
		_CustomerDetails.DBFind(libLockdown.CustomerDetailList.DBFindEnum.ByEntityIDList, _Customers.BuildEntityIDListString)
		_PriceLists.DBFind(libLockdown.PriceListList.DBFindEnum.ByIDList, _CustomerDetails.BuildList(libLockdown.CustomerDetailList.BuildListEnum.PriceListID))
		_ProductPrices.DBFind(libLockdown.ProductPriceList.DBFindEnum.ByPriceListIDList, _PriceLists.BuildList(libLockdown.PriceListList.BuildListEnum.PriceListID))

	End Sub

	Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format

		Dim Customer As libLockdown.FinancialEntity

		If picInvoiceLogo.Image IsNot Nothing Then
			' The logo loaded for the first group serves every later one.
		ElseIf libLockdown.Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso libLockdown.Globals.GlobalSettings.UserOptions.InvoiceLogoPath("") <> "" AndAlso modGeneral.IsValidImage(libLockdown.Globals.GlobalSettings.UserOptions.InvoiceLogoPath("")) Then
			picInvoiceLogo.Image = Drawing.Image.FromFile(libLockdown.Globals.GlobalSettings.UserOptions.InvoiceLogoPath(""))
		ElseIf libLockdown.Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso libLockdown.Globals.GlobalSettings.UserOptions.InvoiceLogoPath("") <> "" Then
			Dim st As System.IO.Stream = libLockdown.SharedDocument.GetDataByNameAndTypeAndPriority(libLockdown.SharedDocument.GenericTemplateFileNames.InvoiceLogoImage, libLockdown.SharedDocument.FileTypes.GenericTemplate, libLockdown.Globals.GlobalSettings.UserOptions.InvoiceLogoPathPriority)
			If modGeneral.IsValidImage(st) Then
				picInvoiceLogo.Image = Drawing.Image.FromStream(st)
			End If
		End If

		' _Invoice is whatever Detail_Format's loop last set; before any detail has run, it is the
		' empty Transaction created with the field. When that invoice's primary entity is not a
		' listed customer, the header shows today's date and zero amounts.
		Customer = _Customers.Find(_Invoice.PrimaryEntityID)
		If Not Customer Is Nothing Then
			lblDate.Text = _Invoice.DatePosted.ToShortDateString
		Else
			lblDate.Text = Now.ToShortDateString
			lblTotalAmount.Text = modGeneral.MoneyFormat(0)
			lblTaxAmount.Text = modGeneral.MoneyFormat(0)
			lblSubtotal.Text = modGeneral.MoneyFormat(0)
		End If

	End Sub

	Private Sub GroupFooter2_Format(ByVal Sender As Object, ByVal e As EventArgs) Handles GroupFooter2.Format
		' This footer is suppressed on every format.
		GroupFooter2.Visible = False
	End Sub

	Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter1.Format

		Dim CustomerDetail As libLockdown.CustomerDetail
		Dim CompanyContact As libLockdown.Contact

		' The remit contact is the customer's RemitContactID looked up in _CustomerContacts. The
		' site's primary contact is used when there is no customer detail, when the ID is
		' negative, or when the contact is not found.
		CustomerDetail = _CustomerDetails.Find(CInt(_Customer.EntityID))
		If CustomerDetail Is Nothing OrElse CustomerDetail.RemitContactID < 0 Then
			CompanyContact = libLockdown.Globals.GlobalSettings.Site.GetPrimaryContact
		Else
			CompanyContact = _CustomerContacts.Find(CustomerDetail.RemitContactID)
			If CompanyContact Is Nothing Then
				CompanyContact = libLockdown.Globals.GlobalSettings.Site.GetPrimaryContact
			End If
		End If

		lblTaxAmount.Visible = True
		lblTaxLabel.Visible = True

		lblTaxAmount.Text = modGeneral.MoneyFormat(_CompleteTax)
		' For example, a total of 1250 with tax of 150 prints a subtotal of 1100.
		lblSubtotal.Text = modGeneral.MoneyFormat(_CompleteTotal - _CompleteTax)
		lblTotalAmount.Text = modGeneral.MoneyFormat(_CompleteTotal)

		' A negative report total means credits outweighed orders, so the label changes to
		' describe a credit.
		If _CompleteTotal < 0 Then
			lblPayTotalLabel.Text = "Total Credit:"
		Else
			lblPayTotalLabel.Text = "Pay This Total:"
		End If

		' The remit block is shown only when some contact was found, including the site fallback.
		If CompanyContact Is Nothing Then
			lblRemitLabel.Visible = False
			lblRemitAddress.Visible = False
		Else
			lblRemitLabel.Visible = True
			lblRemitAddress.Visible = True
			lblRemitAddress.Text = CompanyContact.DisplayName & Chr(13) & Chr(10) & CompanyContact.DisplayMultiLineBusAddr(True, False, False)
		End If

	End Sub

	Private Sub rptINVProductInvoice_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize

		' These fields give the unbound report a data row for each record FetchData reports.
		Fields.Add("InvoiceHeader")
		Fields.Add("ProductHeader")

	End Sub


	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

		Detail.Visible = True

		Dim TotalWriteAmount As Int64
		Dim TotalWriteCount As Int64
		Dim TotalWriteTaxAmount As Int64
		Dim TotalOrderAmount As Int64
		Dim TotalWrite2County As Int64
		Dim TotalReverseAmount As Int64
		Dim TotalReverseCount As Int64
		Dim TotalCreditAmount As Int64
		Dim Amount As Int64
		Dim TaxAmount As Int64
		Dim TotalAmount As Int64
		Dim ItemCount As Int64
		Dim TotalCount As Int64
		Dim CustomerDetails As libLockdown.CustomerDetail
		Dim PriceList As libLockdown.PriceList
		Dim Commissions As Double
		Dim Fees As Double

		' Without a current customer, the section is still formatted but all labels keep their
		' previous text.
		If Not _Customer Is Nothing Then

			TotalWriteAmount = 0
			TotalWriteCount = 0
			TotalWriteTaxAmount = 0
			TotalOrderAmount = 0
			TotalWrite2County = 0
			TotalReverseAmount = 0
			TotalReverseCount = 0
			TotalCreditAmount = 0
			TotalCount = 0

			CustomerDetails = _CustomerDetails.Find(CInt(_Customer.EntityID))
			' The customer's price list decides below whether lines are priced wholesale, by
			' resident totals, or line by line.
			PriceList = _PriceLists.Find(libLockdown.PriceListList.FindEnum.ByID, CustomerDetails.PriceListID)

			' Limits the For Each to this customer's invoices within the list filled by the
			' Customers setter.
			_Invoices.ActivateFilter("PrimaryEntityID = " & _Customer.EntityID, "", DataViewRowState.CurrentRows)
			For Each _Invoice In _Invoices

				' Invoices posted before the upgrade date are read by transaction key. Later ones
				' are read by their sale lines (not the resident lines those sum), falling back to
				' transaction key when that finds nothing.
				If _Invoice.DatePosted < libLockdown.Globals.GlobalSettings.UserOptions.Version5UpgradeDate Then
					_InventoryDetails.DBFind(True, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)
				Else
					_InventoryDetails.DBFind(True, libLockdown.InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, _Invoice.TransactionID)
					If _InventoryDetails.Count < 1 Then
						_InventoryDetails.DBFind(True, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)
					End If
				End If

				' Wholesale totals apply when the customer has no price list or is flagged to show
				' wholesale on invoices; taxable price lists use resident totals.
				If PriceList Is Nothing OrElse CustomerDetails.IsWholesaleOnInvoice Then
					_InventoryDetails.GetWholesaleTotals("", Amount, TaxAmount, TotalAmount, ItemCount, True)
				Else
					If PriceList.IsTaxable Then
						_InventoryDetails.GetResidentTotals("", Amount, TaxAmount, TotalAmount, ItemCount, True)
					Else
						Amount = 0
						TaxAmount = 0
						TotalAmount = 0
						ItemCount = 0
						Commissions = 0
						Fees = 0
						' In this branch TotalAmount collects the line totals and
						' ItemCount the quantities ordered.
						For Each InventoryDetail As libLockdown.InventoryDetail In _InventoryDetails
							' Unspecified lines are priced from the resident price. Every other
							' line type adds vendor price times quantity to both Amount and
							' TotalAmount.
							If InventoryDetail.Type = libLockdown.InventoryDetail.InventoryDetailType.Unspecified Then
								TotalAmount += InventoryDetail.ResidentTotalAmount
								Dim SubTotal As Double = 0
								Dim Tax1 As Double = 0
								Dim Tax2 As Double = 0
								Dim Tax3 As Double = 0
								Dim Tax4 As Double = 0
								Dim ProductPrice As libLockdown.ProductPrice = _ProductPrices.Find(libLockdown.ProductPriceList.FindEnum.ByProductIDAndPriceList, InventoryDetail.ProductID, PriceList.PriceListID)
								If _Invoice.Detail.IsCollect Then
									' Collect invoices test the Web tax flags and call
									' GetBasePriceWeb; other invoices use the plain flags and
									' GetBasePrice.
									If ProductPrice.WebTaxable OrElse ProductPrice.WebTaxable2 OrElse ProductPrice.WebTaxable3 OrElse ProductPrice.WebTaxable4 Then
										' The tax-exempt part is counted directly, and only the
										' remainder is split into subtotal and taxes. With a
										' resident price of 5, an exempt amount of 1 and a
										' quantity of 3, 3 is added here and 12 is passed on. The
										' returned SubTotal goes to Commissions and the four taxes
										' go to Fees.
										Commissions += InventoryDetail.QtyOrdered * ProductPrice.TaxExemptAmount
										CustomerDetails.GetBasePriceWeb(ProductPrice, (InventoryDetail.ResidentPrice - ProductPrice.TaxExemptAmount) * InventoryDetail.QtyOrdered, 0, 0, 0, 0, SubTotal, Tax1, Tax2, Tax3, Tax4)
										Commissions += SubTotal
										Fees += (Tax1 + Tax2 + Tax3 + Tax4)
									Else
										Commissions += InventoryDetail.ResidentPrice * InventoryDetail.QtyOrdered
									End If
								Else
									If ProductPrice.IsTaxable OrElse ProductPrice.IsTaxable2 OrElse ProductPrice.IsTaxable3 OrElse ProductPrice.IsTaxable4 Then
										Commissions += InventoryDetail.QtyOrdered * ProductPrice.TaxExemptAmount
										CustomerDetails.GetBasePrice(ProductPrice, (InventoryDetail.ResidentPrice - ProductPrice.TaxExemptAmount) * InventoryDetail.QtyOrdered, 0, 0, 0, 0, SubTotal, Tax1, Tax2, Tax3, Tax4)
										Commissions += SubTotal
										Fees += (Tax1 + Tax2 + Tax3 + Tax4)
									Else
										Commissions += InventoryDetail.ResidentPrice * InventoryDetail.QtyOrdered
									End If
								End If
							Else
								Amount += CType(InventoryDetail.VendorPrice * InventoryDetail.QtyOrdered, Int64)
								TotalAmount += CType(InventoryDetail.VendorPrice * InventoryDetail.QtyOrdered, Int64)
							End If
							ItemCount += InventoryDetail.QtyOrdered
						Next
						' The Double sums are rounded into Int64 by CLng, which rounds halves to
						' the nearest even number.
						Amount += CLng(Commissions)
						TaxAmount += CLng(Fees)
					End If
				End If

				TotalCount += ItemCount

				' Invoices with a positive WriteAmount count as orders; the rest are credits,
				' negated into the credit totals. With an order of 100 and a credit whose
				' TotalAmount is -30, credits show 30 and the total shows 70.
				If _Invoice.WriteAmount > 0 Then
					TotalOrderAmount += TotalAmount
					TotalWriteCount += TaxAmount
					TotalWriteAmount += Amount
				Else
					TotalCreditAmount -= TotalAmount
					TotalReverseAmount -= TaxAmount
					TotalWrite2County -= Amount
				End If
				' Orders and credits alike feed the report-wide sums, so credits lower them by
				' their own sign.
				_CompleteTax += TaxAmount
				_CompleteTotal += TotalAmount

			Next

			lblOrders.Text = modGeneral.MoneyFormat(TotalOrderAmount)
			lblCredits.Text = modGeneral.MoneyFormat(TotalCreditAmount)
			lblTotal.Text = modGeneral.MoneyFormat(TotalOrderAmount - TotalCreditAmount)
			lblCustomer.Text = _Customer.Name

			' A customer whose invoices hold no items gets no detail row printed.
			If TotalCount = 0 Then
				Detail.Visible = False
			End If
		End If

	End Sub

	''' <summary>
	''' Each successful MoveNext sets the current customer and yields one data row. When the
	''' customers run out, EOF ends the report.
	''' </summary>
	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData

		If _CustomersEnumerator.MoveNext Then
			_Customer = _CustomersEnumerator.Current
			eArgs.EOF = False
		Else
			eArgs.EOF = True
		End If

	End Sub

End Class
