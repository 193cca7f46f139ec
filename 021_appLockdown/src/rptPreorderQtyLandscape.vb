' Builds a landscape report that lists each product with its preordered quantity, either as one
' total or split into up to eight location columns. Set Site and Residents before Invoices: the
' Invoices setter loads the preorders and writes each one's resident Location1 into an added Sort1
' column. Products must be set before the report runs, because FetchData walks its enumerator to
' produce one detail row per product. Detail_Format counts matching preorders with filter strings
' and adds each row's quantity to a running total that the report footer prints, while the page
' header and footer events share a page counter.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class rptPreorderQtyLandscape

	Private _InvoiceDetails As New PreorderList
	Private _InvoiceDetail As New Preorder
	''' <summary>
	''' Running sum of every detail row's quantity, added to in Detail_Format and printed by
	''' ReportFooter_Format.
	''' </summary>
	Private _TotalQty As Long
	Public Property Site As FinancialEntity
	Private _Invoices As TransactionList
	Public Property Residents As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(value As FinancialEntityList)
			_Residents = value
			_ResidentEnumerator = _Residents.GetEnumerator
		End Set
	End Property
	Private _Residents As New libLockdown.FinancialEntityList
	Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
	Public Property Loc1 As String
	Public Property Locations As ArrayList
	''' <summary>
	''' The assigned list is only stored; the preorders themselves are reloaded from the database,
	''' limited to Site when it is set (read through its backing field, so Site must be assigned
	''' first), otherwise all unposted preorders.
	''' </summary>
	Public Property Invoices() As TransactionList
		Get
			Return _Invoices
		End Get
		Set(ByVal value As TransactionList)
			_Invoices = value
			_InvoiceDetails.Clear()
			If Not IsNothing(_Site) Then
				_InvoiceDetails.DBFind(False, PreorderList.DBFindEnum.dbfPreordersBySite, _Site.EntityID)
			Else
				_InvoiceDetails.DBFind(False, PreorderList.DBFindEnum.AllUnposted, 0)
			End If

			' Sort1 is what the Detail_Format filters match on for location; the Contains check
			' stops a second assignment from adding a duplicate column.
			If Not _InvoiceDetails.BaseDataset.Tables(0).Columns.Contains("Sort1") Then _InvoiceDetails.BaseDataset.Tables(0).Columns.Add(New DataColumn("Sort1", GetType(String)))
			For Each _InvoiceDetail In _InvoiceDetails
				' The lookup runs against the resident list, so Residents must already be set or
				' every lookup searches the empty default list.
				Dim ResidentDetails As FinancialEntity = _Residents.Find(_InvoiceDetail.OrderEntityID)
				_InvoiceDetail.DataRow("Sort1") = ResidentDetails.Location1
			Next
		End Set
	End Property
	Public Property Products() As ProductList
		Get
			Return _Products
		End Get
		Set(ByVal value As ProductList)
			_Products = value
			' The enumerator is captured here and advanced by FetchData, so assigning Products
			' again restarts the product sequence.
			_ProductEnumerator = _Products.GetLockedEnumerator
			_Products.DeactivateFilter()
		End Set
	End Property
	Public Property CustomerName As String
	Private _Products As ProductList
	Private _Product As Product
	Private _ProductEnumerator As ProductList.ProductsEnumerator
	Private _ShowBulkColumns As Boolean = False
	Private Shade As Boolean
	''' <summary>
	''' Counts pages already footered; because the footer increments it, the header on page one
	''' still sees 0.
	''' </summary>
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Public Property Title As String
		Get
			Return _sTitle
		End Get
		Set(ByVal value As String)
			_sTitle = value
			' Also names the generated document, so the title appears wherever the document name
			' is shown.
			Me.Document.Name = value
		End Set
	End Property
	Public Sub New()
		InitializeComponent()
	End Sub
	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

		' Incremented here rather than in the header, so each following page header sees the
		' number of finished pages.
		_iPageNumber += 1

		If Not IsNothing(_Site) Then
			lblSiteName.Text = "Confidential Property of " & _Site.Name
		Else
			modPrinting.ReportFooterSettings(lblSiteName)
		End If

		lblPrintedByUser.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub
	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		' Reset on every run so a rerun starts numbering at page 1 again.
		_iPageNumber = 0
		modReports.FormatHeader(Me.ReportHeader)
		modReports.FormatPageFooter(Me.PageFooter)
		modReports.FormatPageHeader(Me.PageHeader)
	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle

		If _iPageNumber = 0 Then
			Me.PageHeader.Visible = True ' Always show the header on the first page
		Else
			Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If

		' Every location column starts hidden and is shown again only when it has a location to
		' display.
		lblFac1.Visible = False
		lblFac2.Visible = False
		lblFac3.Visible = False
		lblFac4.Visible = False
		lblFac5.Visible = False
		lblFac6.Visible = False
		lblFac7.Visible = False
		lblFac8.Visible = False
		lblProductHeader.Visible = False
		lblProductHeaderSingleFac.Visible = False
		lblSingleFacQty.Visible = True

		If Globals.GlobalSettings.UserOptions.TelmerioOrderExportEnabled("") Then
			' Index 0 of Locations is never used as a column. For example, 4 entries give 3, so
			' lblFac1 to lblFac3 show entries 1 to 3. Entries beyond index 8 get no column.
			Dim iLocationFirst As Integer = _Locations.Count - 1
			If _Loc1 = "" Then 'The all sites option in the drop down was selected and the underlying function returned a list of every site in locations
				If iLocationFirst > 0 Then
					lblFac1.Text = _Locations(1)
					lblFac1.Visible = True
				End If
				If iLocationFirst > 1 Then
					lblFac2.Text = _Locations(2)
					lblFac2.Visible = True
				End If
				If iLocationFirst > 2 Then
					lblFac3.Text = _Locations(3)
					lblFac3.Visible = True
				End If
				If iLocationFirst > 3 Then
					lblFac4.Text = _Locations(4)
					lblFac4.Visible = True
				End If
				If iLocationFirst > 4 Then
					lblFac5.Text = _Locations(5)
					lblFac5.Visible = True
				End If
				If iLocationFirst > 5 Then
					lblFac6.Text = _Locations(6)
					lblFac6.Visible = True
				End If
				If iLocationFirst > 6 Then
					lblFac7.Text = _Locations(7)
					lblFac7.Visible = True
				End If
				If iLocationFirst > 7 Then
					lblFac8.Text = _Locations(8)
					lblFac8.Visible = True
				End If
				lblProductHeader.Visible = True
			Else
				lblProductHeaderSingleFac.Visible = True
				lblSingleFacQty.Visible = True
			End If
		Else
			lblProductHeaderSingleFac.Visible = True
			lblSingleFacQty.Visible = True
		End If

		' From the second page on, the title is repeated in the page header.
		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If
	End Sub


	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle
		lblCustomerName.Text = _CustomerName
	End Sub

	''' <summary>
	''' Runs once per product supplied by FetchData. After the last product, _Product is Nothing and
	''' nothing is formatted.
	''' </summary>
	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		Dim Fac1Qty As Long
		Dim Fac2Qty As Long
		Dim Fac3Qty As Long
		Dim Fac4Qty As Long
		Dim Fac5Qty As Long
		Dim Fac6Qty As Long
		Dim Fac7Qty As Long
		Dim Fac8Qty As Long
		Dim TotalQty As Long
		If Not _Product Is Nothing Then
			If _Loc1 = "" Then
				If Globals.GlobalSettings.UserOptions.TelmerioOrderExportEnabled("") Then
					SwitchLabels(True)
					' Uses the same Count - 1 rule as PageHeader_Format, so each quantity lines up
					' under the location heading with the same index.
					Dim iLocationFirst As Integer = _Locations.Count - 1
					If iLocationFirst > 0 Then
						' Apostrophes are doubled so the location stays a valid quoted filter
						' literal, e.g. O'Hara becomes O''Hara. GetItemCount writes the count into
						' Fac1Qty.
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(1)), "'", "''") & "'", Fac1Qty, True)
						lblFac1Qty.Text = Fac1Qty
						lblFac1Qty.Visible = True
					End If
					If iLocationFirst > 1 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(2)), "'", "''") & "'", Fac2Qty, True)
						lblFac2Qty.Text = Fac2Qty
						lblFac2Qty.Visible = True
					End If
					If iLocationFirst > 2 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(3)), "'", "''") & "'", Fac3Qty, True)
						lblFac3Qty.Text = Fac3Qty
						lblFac3Qty.Visible = True
					End If
					If iLocationFirst > 3 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(4)), "'", "''") & "'", Fac4Qty, True)
						lblFac4Qty.Text = Fac4Qty
						lblFac4Qty.Visible = True
					End If
					If iLocationFirst > 4 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(5)), "'", "''") & "'", Fac5Qty, True)
						lblFac5Qty.Text = Fac5Qty
						lblFac5Qty.Visible = True
					End If
					If iLocationFirst > 5 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(6)), "'", "''") & "'", Fac6Qty, True)
						lblFac6Qty.Text = Fac6Qty
						lblFac6Qty.Visible = True
					End If
					If iLocationFirst > 6 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(7)), "'", "''") & "'", Fac7Qty, True)
						lblFac7Qty.Text = Fac7Qty
						lblFac7Qty.Visible = True
					End If
					If iLocationFirst > 7 Then
						_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(CStr(_Locations(8)), "'", "''") & "'", Fac8Qty, True)
						lblFac8Qty.Text = Fac8Qty
						lblFac8Qty.Visible = True
					End If

					' The total is filtered only by product, so it also includes preorders whose
					' Sort1 matches none of the displayed columns.
					_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID, TotalQty, True)
					lblProduct.Text = _Product.ShortDescription
					lblTotalQtyAllFac.Text = TotalQty
					lblProductAllFac.Text = _Product.ShortDescription
					_TotalQty = _TotalQty + TotalQty
				Else
					' Single-column layouts use a shorter detail band than the multi-column one.
					Me.Detail.Height = 0.125
					SwitchLabels(False)
					Dim ProductQty As Long
					_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID, ProductQty, True)
					lblProduct.Text = _Product.ShortDescription
					lblTotalQtyAllFac.Text = ProductQty
					_TotalQty = _TotalQty + ProductQty
				End If
			Else
				SwitchLabels(False)
				Me.Detail.Height = 0.125
				Dim ProductQty As Long
				' With a single location chosen, both the row quantity and the running total count
				' only preorders whose Sort1 matches Loc1.
				_InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Replace(_Loc1, "'", "''") & "'", ProductQty, True)
				lblProduct.Text = _Product.ShortDescription
				lblTotalQtyAllFac.Text = ProductQty
				_TotalQty = _TotalQty + ProductQty
			End If
			' Rows alternate in colour. Shade starts False, so the first row is white, the second
			' light grey, and so on.
			If Shade Then
				Me.Detail.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
			Else
				Me.Detail.BackColor = System.Drawing.Color.White
			End If
			Shade = Not Shade
			Me.Detail.Visible = True

			lblCode.Text = _Product.OrderCode
		End If

	End Sub

	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		' Setting EOF to True ends the detail loop. Clearing _Product makes any later
		' Detail_Format call do nothing.
		If _ProductEnumerator.MoveNext Then
			eArgs.EOF = False
			_Product = _ProductEnumerator.Current
		Else
			eArgs.EOF = True
			_Product = Nothing
		End If
	End Sub

	Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
		' Shows the sum built up across all detail rows of the run.
		lblTotalQty.Text = _TotalQty
	End Sub

	''' <summary>
	''' Switches between the single and multi-location product labels. The quantity label stays
	''' visible in both layouts.
	''' </summary>
	Private Sub SwitchLabels(ByVal ShowMultipleFacilities As Boolean)
		If ShowMultipleFacilities Then
			lblProduct.Visible = False
			lblProductAllFac.Visible = True
			lblTotalQtyAllFac.Visible = True
		Else
			lblProduct.Visible = True
			lblProductAllFac.Visible = False
			lblTotalQtyAllFac.Visible = True
		End If
	End Sub

End Class
