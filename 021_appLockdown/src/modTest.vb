' Turns a scanned order sheet into saved preorders for one resident. SessionStart must run first,
' because it picks the sale fund and loads the product list that ScanSheetComplete looks codes up
' in. ScanSheetComplete resolves the sheet's group number to one resident through FindScanResident
' and the shared _Residents list. It then parses order entries into a working list, sorts them,
' and saves each one through _SavePreorders. No result is assigned, so callers receive Nothing.
Imports libLockdown

Module modTest

	Private _Resident As FinancialEntity
	Private _Residents As New FinancialEntityList
	Private _Preorder As Preorder
	Private _SavePreorder As Preorder
	Private _SavePreorders As New PreorderList
	Private _SaleEntity As FinancialEntity

	Public Sub SessionStart()

		' Leaves _SaleEntity on the fund matching the user's default sale entity ID. Each saved
		' preorder takes its sale entity ID and inventory from this fund.
		For Each _SaleEntity In Globals.GlobalSettings.SiteFunds
			If _SaleEntity.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID Then
				Exit For
			End If
		Next

		Globals.GlobalSettings.LoadSiteProducts()

	End Sub

	Public Function ScanSheetComplete(ByVal SheetData As String) As SetQuantityResponse

		Dim GroupNum As String

		Dim OrderNum As String
		Dim OrderNumLen As Long = 4
		Dim Quantity As String
		Dim QuantityLen As Long = 2
		Dim TotalLen As Long = OrderNumLen + QuantityLen

		Dim OrderNumInt As Long
		Dim QuantityInt As Long
		Dim loop1 As Long = 0

		Dim Match As Boolean
		Dim ResidentIDString As String

		Dim Preorder As Preorder
		Dim Preorders As New PreorderList

		Dim Valid As Boolean = True

		' Match set to True means the sheet is skipped in three cases: it is too short, it does
		' not resolve to exactly one resident, or that resident already has unposted preorders.
		If SheetData.Length < 48 Then
			Match = True
		Else
			GroupNum = SheetData.Substring(40, 9).Trim
			FindScanResident(GroupNum)
			ResidentIDString = GroupNum
			If _Residents.Count <> 1 Then
				Match = True
			Else
				_Resident = _Residents.Item(0)
				ResidentIDString = _Resident.DisplayName
				Preorders.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, _Resident.EntityID)
				If Preorders.Count > 0 Then
					Match = True
				Else
					' Reads 46 six-character entries starting at offset 49, each a four-digit
					' order code followed by a two-digit quantity. For loop1 = 2, the code sits at
					' 61 to 64 and the quantity at 65 and 66. An entry is skipped if either field
					' is non-numeric, the quantity is zero, or the code is unknown.
					Do Until loop1 >= 46

						OrderNum = SheetData.Substring(CInt(49 + (loop1 * TotalLen)), CInt(OrderNumLen))
						Quantity = SheetData.Substring(CInt(49 + (loop1 * TotalLen) + OrderNumLen), CInt(QuantityLen))

						If IsNumeric(OrderNum) And IsNumeric(Quantity) Then

							OrderNumInt = CLng(OrderNum)
							QuantityInt = CLng(Quantity)

							If QuantityInt > 0 Then

								Dim Product As Product = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, OrderNum)

								If Product Is Nothing Then
								Else
									' A code repeated on the sheet goes back to the preorder
									' already built for that product rather than adding a second
									' row.
									_Preorder = Preorders.Find(CInt(_Resident.EntityID), Product.ProductID)
									If _Preorder Is Nothing Then
										_Preorder = Preorders.NewPreorder()
										_Preorder.ProductOrderCode = CInt(OrderNumInt)
									Else
									End If
									If Not Match Then
										_Preorder.CheckRestrictions = False
										_Preorder.OrderEntityID = CInt(_Resident.EntityID)
										_Preorder.SaleEntityID = CInt(_SaleEntity.EntityID)
										_Preorder.SetQuantity(_Resident, CInt(QuantityInt), Nothing, Nothing)
									End If

								End If
							End If
						End If

						loop1 += 1
					Loop
				End If
			End If
		End If

		If Not Match Then
			For Each _Preorder In Preorders
				If Globals.GlobalSettings.UserOptions.ScanSortByGroup Then
					' CreditInvoiceID serves only as a sort key here. It holds the product's group
					' priority when sorting by group, and 0 for every entry otherwise.
					_Preorder.CreditInvoiceID = _Preorder.Product.GroupOrderPriority
				Else
					_Preorder.CreditInvoiceID = 0
				End If
			Next

			_SavePreorders.Clear()

			Preorders.ActivateFilter("", "CreditInvoiceID ASC", DataViewRowState.CurrentRows)
			' The restriction check is pointed at the same list that the saved entries are added
			' to.
			_SavePreorders.RestrictionCheck = New RestrictionCheck
			_SavePreorders.RestrictionCheck.Preorders = _SavePreorders
			For Each _Preorder In Preorders
				' A failure on one entry is swallowed, so the remaining entries are still saved.
				Try
					_SavePreorder = _SavePreorders.NewPreorder()
					_SavePreorder.CheckRestrictions = True
					_SavePreorder.OrderEntityID = _Preorder.OrderEntityID
					_SavePreorder.ProductID = _Preorder.ProductID
					_SavePreorder.SaleEntityID = _Preorder.SaleEntityID
					_SavePreorder.SetQuantity(_Resident, _Preorder.Quantity, _Resident.GetResidentPrices().Find(ProductPriceList.FindEnum.ByProductID, _Preorder.ProductID), CType(Globals.GlobalSettings.InventoryProducts(CLng(_SaleEntity.InventoryID)), InventoryProductList).Find(InventoryProductList.FindEnum.ByProductID, _Preorder.ProductID), _SaleEntity.EntityID)
					_SavePreorder.DBNew(Nothing)
				Catch ex As Exception
				End Try

			Next
			Preorders.Clear()

			Preorders.DeactivateFilter()
		End If

	End Function

	Private Sub FindScanResident(ByVal sID As String)
		Dim loop1 As Integer
		Dim MatchMask As New System.Text.StringBuilder
		Dim MaskBound As Integer

		If IsNumeric(sID) Then _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDNumericPortion, sID)
		If Not IsNumeric(sID) Or _Residents.Count < 1 Then
			If Globals.GlobalSettings.UserOptions.ResidentAdvancedScanSearch Then
				If sID.Length < 9 Then
					MaskBound = sID.Length
				Else
					MaskBound = 9
				End If
				' Builds a mask from up to nine characters, keeping digits and putting an
				' underscore in place of anything else. Masks of four to eight characters are
				' wrapped in percent signs, so 12AB5 becomes %12__5%.
				For loop1 = 0 To MaskBound - 1
					If IsNumeric(sID.Substring(loop1, 1)) Then
						MatchMask.Append(sID.Substring(loop1, 1))
					Else
						MatchMask.Append("_")
					End If
				Next
				If MatchMask.Length < 9 And MatchMask.Length > 3 Then
					MatchMask.Insert(0, "%", 1)
					MatchMask.Append("%"c, 1)
				End If
				_Residents.DBFind(True, FinancialEntityList.DBFindEnum.SSNAdvanced, MatchMask.ToString)
			End If
		End If
	End Sub

End Module
