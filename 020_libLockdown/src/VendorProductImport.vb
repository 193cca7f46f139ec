Option Explicit On

Imports System.Linq
Imports clDatabase
Imports libLockdown.modMisc

Public Class VendorProductImport
	Inherits TFFileFromString
#Region "Constructors"

#End Region

#Region "Properties"
	''' <summary>
	''' Set from the header; values above 1 make ParseTFProductLine read the Spanish and tiny
	''' descriptions, sales unit, unit quantity and UPC columns.
	''' </summary>
	Private _FileVersion As Integer
	Private _Products As ProductList
	Private _ProductGroups As ProductGroupList
	Private _VendorProducts As VendorProductList
	Private _ProductPricing As ProductPriceList
	Private _PriceListID As Integer
	''' <summary>
	''' Site tax rate, read once in BeforeImport and applied to every product the import creates or
	''' updates.
	''' </summary>
	Private _TaxRate As Integer
	Private _UPCs As New ProductUPCList
	''' <summary>
	''' Snapshot of all UPCs loaded in BeforeImport, used to spot a UPC already held by another
	''' product.
	''' </summary>
	Private _AllUPCs As New ProductUPCList
	''' <summary>
	''' Scratch list re-queried from the database to confirm a UPC still exists before it is taken
	''' from another product.
	''' </summary>
	Private _TempUPCs As New ProductUPCList
	''' <summary>
	''' Order code bounds of the product group named Site Items; both stay 0 if no such group
	''' exists, so only order code 0 falls in the range.
	''' </summary>
	Private _SiteMaxItemCode As Integer = 0
	Private _SiteMinItemCode As Integer = 0
	Public VendorEntityID As Integer
#End Region

#Region "Methods"
	''' <summary>
	''' Product IDs handled so far in this import; a repeated ID switches the save to SafeUpdate and
	''' skips rebuilding UPCs.
	''' </summary>
	Private ImportedProducts As New ArrayList
	Private tempProducts As New ProductList

	Public Event NewProductCreated()
#Region " Product Properties "
	Private _Inventory As FinancialEntity
	Private _InvProducts As New InventoryProductList()

	''' <summary>
	''' Setting the inventory also reloads its inventory products; ProcessImportLine reads
	''' _Inventory.EntityID on every active line, so this must be set first.
	''' </summary>
	Public Property Inventory() As FinancialEntity
		Get
			Return _Inventory
		End Get
		Set(value As FinancialEntity)
			_Inventory = value
			_InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Inventory.EntityID)
		End Set
	End Property

	''' <summary>
	''' Reloads the product by ID from the database and copies only vendor price, tax rate, active
	''' flag and the three descriptions onto that fresh copy before saving; used when the same
	''' product appears on more than one line.
	''' </summary>
	Private Sub SafeUpdate(oProduct As Product)
		tempProducts.DBFind(True, ProductList.DBFindEnum.ByProductID, oProduct.ProductID)
		If tempProducts.Count > 0 Then
			Dim tempProduct As Product = tempProducts.Item(0)
			tempProduct.VendorPrice = oProduct.VendorPrice
			tempProduct.TaxRate = oProduct.TaxRate
			tempProduct.IsActive = oProduct.IsActive
			tempProduct.ShortDescription = oProduct.ShortDescription
			tempProduct.TinyDescription = oProduct.TinyDescription
			tempProduct.ShortDescriptionSpanish = oProduct.ShortDescriptionSpanish
			tempProduct.DBUpdate()
		End If
	End Sub

	''' <summary>
	''' Lines numbered below 2 are the header. An active data line with an allowed SKU creates or
	''' updates the product, saves it, updates its inventory row and site price, rebuilds UPCs the
	''' first time the product is seen, and saves the vendor product; an inactive line only
	''' deactivates an existing vendor product.
	''' </summary>
	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		Dim oInvProducts As New InventoryProductList()
		If LineNumber < 2 Then
			ParseTFVendorProductHeader(Line, LineNumber)
		Else
			Dim parsedLine As ImportLine = ParseTFProductLine(Line, LineNumber)

			' A line with fewer than seven fields comes back from the parser with every field
			' empty, so it stops here on the SKU check.
			If Not IsNumeric(parsedLine.SKU) Then
				Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric SKU.")
			End If
			If Not IsNumeric(parsedLine.VendorPrice) Then
				Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric site price.")
			End If
			If Not IsNumeric(parsedLine.SalePrice) Then
				Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric resident price.")
			End If
			If Not IsNumeric(parsedLine.TaxRate) Then
				Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric sales tax.")
			End If
			' UnitQty divides the vendor price below, so zero is rejected up front.
			If parsedLine.UnitQty = 0 Then
				Throw New Exception("Line " & LineNumber.ToString & " Unit Quantity cannot be zero.")
			End If

			' SKUs above 9999 are always accepted; shorter SKUs only when the user option allows
			' them. Active lines failing this test change nothing.
			If parsedLine.IsActive And (CInt(parsedLine.SKU) > 9999 OrElse GlobalSettings.UserOptions.AllowFourDigitSKUs) Then
				Dim oVendorProduct As VendorProduct = _VendorProducts.Find(VendorProductList.FindEnum.ByVendorSKU, parsedLine.SKU)
				Dim oProduct As Product
				' SKUs above 9999 carry one trailing digit beyond the order code: SKU 123456 maps
				' to order code 12345, while SKU 4321 is used as is.
				If parsedLine.SKU > 9999 Then
					oProduct = _Products.Find(ProductList.FindEnum.ByOrderCode, CType(Math.Floor(parsedLine.SKU / 10), Integer))
				Else
					oProduct = _Products.Find(ProductList.FindEnum.ByOrderCode, CInt(parsedLine.SKU))
				End If

				' New records are created only for whichever is missing; when both exist the
				' existing product is refreshed from the line in the Else branch.
				If oVendorProduct Is Nothing OrElse oProduct Is Nothing Then
					If oVendorProduct Is Nothing Then
						oVendorProduct = _VendorProducts.NewVendorProduct
					End If
					If oProduct Is Nothing Then
						oProduct = _Products.NewProduct
						If parsedLine.SKU > 9999 Then
							oProduct.OrderCode = Math.Floor(parsedLine.SKU / 10)
						Else
							oProduct.OrderCode = CInt(parsedLine.SKU)
						End If
						oProduct.SalePrice = parsedLine.SalePrice
						' The product's vendor price is per piece: a line price of 12.00 with
						' UnitQty 4 stores 3.00.
						oProduct.VendorPrice = (parsedLine.VendorPrice / parsedLine.UnitQty)
						oProduct.ShortDescription = parsedLine.ShortDescription
						oProduct.TaxRatePercent = _TaxRate
						oProduct.IsActive = parsedLine.IsActive

						If parsedLine.ShortDescriptionSpanish IsNot Nothing Then
							oProduct.ShortDescriptionSpanish = parsedLine.ShortDescriptionSpanish
						End If
						If parsedLine.TinyDescription IsNot Nothing Then
							oProduct.TinyDescription = parsedLine.TinyDescription
						End If

						If oProduct.OrderCode >= _SiteMinItemCode And oProduct.OrderCode <= _SiteMaxItemCode Then
							oProduct.IsActive = False 'New products in the Site Item range should be inactive by default
							oProduct.AssignGroupCode(parsedLine.GroupCode)
						End If
					End If
				Else
					' Reached when both records already exist; the stored sale price is left
					' unchanged.
					If oProduct IsNot Nothing Then
						oProduct.VendorPrice = (parsedLine.VendorPrice / parsedLine.UnitQty)
						oProduct.TaxRate = _TaxRate
						oProduct.IsActive = parsedLine.IsActive
						oProduct.ShortDescription = parsedLine.ShortDescription

						If parsedLine.TinyDescription IsNot Nothing Then
							oProduct.TinyDescription = parsedLine.TinyDescription
						End If
						If parsedLine.ShortDescriptionSpanish IsNot Nothing Then
							oProduct.ShortDescriptionSpanish = parsedLine.ShortDescriptionSpanish
						End If

					End If
				End If

				Dim oPriceList As New ProductPriceList
				' New products are inserted and announced through NewProductCreated; a product
				' already handled earlier in this run goes through SafeUpdate instead of a direct
				' update.
				If oProduct.IsNew Then
					oProduct.DBNew()
					RaiseEvent NewProductCreated()
				Else
					If ImportedProducts.Contains(oProduct.ProductID) Then
						SafeUpdate(oProduct)
					Else
						oProduct.DBUpdate()
					End If
				End If
				' Expects the inventory to already hold a row for this product, since Item(0) is
				' read without a count check; the row is tied to the import vendor and flagged by
				' the onsite and tracking options.
				oInvProducts.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _Inventory.EntityID, oProduct.ProductID)
				Dim oInvProduct As InventoryProduct = oInvProducts.Item(0)
				oInvProduct.Vendor1ID = VendorEntityID
				oInvProduct.IsOnsiteItem = GlobalSettings.UserOptions.OnsiteInventoryOnly
				If GlobalSettings.UserOptions.UpdateTrackFlagOnVendorProductImport Then
					oInvProduct.IsQtyTracked = True
				End If
				oInvProduct.DBUpdate()
				' Only the price row on the onsite customer's price list is touched; its tax rate
				' is always refreshed, and its site price takes the per-piece vendor price only
				' when the user option is on.
				oPriceList.DBFind(ProductPriceList.DBFindEnum.ByProductID, oProduct.ProductID)
				Dim sitePrice As ProductPrice = Nothing
				For Each priceRow As ProductPrice In oPriceList
					If priceRow.PriceListID = GlobalSettings.OnsiteCustomerDetail.PriceListID Then
						sitePrice = priceRow
						Exit For
					End If
				Next
				If sitePrice IsNot Nothing Then
					If GlobalSettings.UserOptions.UpdateSitePriceOnVendorProductImport Then
						sitePrice.SitePrice = oProduct.VendorPrice
					End If
					sitePrice.TaxRate = GlobalSettings.OnsiteCustomerDetail.TaxRate
					sitePrice.DBUpdate()
				End If

				' UPCs are rebuilt only on the first line for a product: the stored list is
				' deleted and each UPC from the line is re-added.
				If Not ImportedProducts.Contains(oProduct.ProductID) Then
					_UPCs.DBDeleteUPCList(oProduct.ProductID)
					If parsedLine.UPCs IsNot Nothing Then
						If parsedLine.UPCs.Length > 0 Then
							For Each UPC As String In parsedLine.UPCs
								Dim newUPC As ProductUPC = _UPCs.NewProductUPC
								' If another, not yet deleted product holds this UPC in the
								' snapshot and the database still has it, that row is deleted so
								' the UPC moves to this product.
								Dim existingUPC As ProductUPC = _AllUPCs.Find(ProductUPCList.FindEnum.ByUPC, UPC)
								If existingUPC IsNot Nothing Then
									If existingUPC.ProductID <> oProduct.ProductID And Not existingUPC.IsDeleted Then
										_TempUPCs.DBFind(ProductUPCList.DBFindEnum.ByUPC, existingUPC.UPC)
										If _TempUPCs.Count > 0 Then
											existingUPC.Delete()
											existingUPC.DBUpdate()
										End If
									End If
								End If
								' A ConstraintException on assigning the UPC is reported as a
								' duplicate UPC with the line number.
								Try
									newUPC.UPC = UPC
								Catch duplicateException As ConstraintException
									Throw New Exception("Line " & LineNumber & " has a duplicate UPC.")
								End Try
								newUPC.ProductID = oProduct.ProductID
								newUPC.DBNew()
							Next
						End If
					End If

				End If
				' Recorded after the UPC step so the checks above reflect only earlier lines.
				ImportedProducts.Add(oProduct.ProductID)
				' The vendor product keeps the raw line price and unit quantity rather than the
				' per-piece value, and is always reactivated; SalePiecesPerUnit is kept when
				' OverrideImportQty is set.
				oVendorProduct.SKU = parsedLine.SKU
				oVendorProduct.ProductID = oProduct.ProductID
				If Not oVendorProduct.OverrideImportQty Then
					oVendorProduct.SalePiecesPerUnit = parsedLine.UnitQty
				End If
				oVendorProduct.VendorPrice = parsedLine.VendorPrice
				oVendorProduct.PurchaseUnit = CInt(parsedLine.SalesUnit)
				oVendorProduct.PurchaseName = parsedLine.ShortDescription
				oVendorProduct.EntityID = VendorEntityID
				oVendorProduct.IsActive = True

				If oVendorProduct.IsNew Then
					oVendorProduct.DBNew()
				Else
					oVendorProduct.DBUpdate()
				End If
			Else
				' Inactive lines only deactivate an existing vendor product for the SKU; the
				' product itself is left unchanged.
				If parsedLine.IsActive = False And (parsedLine.SKU > 9999 OrElse GlobalSettings.UserOptions.AllowFourDigitSKUs) Then
					Dim oVendorProduct As VendorProduct = _VendorProducts.Find(VendorProductList.FindEnum.ByVendorSKU, parsedLine.SKU)
					If oVendorProduct IsNot Nothing Then
						oVendorProduct.IsActive = False
						oVendorProduct.DBUpdate()
					End If
				End If
			End If
		End If
	End Function

	''' <summary>
	''' Loads the caches every line relies on and takes VendorEntityID from the import vendor
	''' option, replacing any value set before the import.
	''' </summary>
	Protected Overrides Function BeforeImport() As String
		_Products = New ProductList
		_Products.DBFind(True, ProductList.DBFindEnum.AllProducts)
		GlobalSettings.LoadSiteProducts()
		_ProductGroups = New ProductGroupList
		_ProductGroups.DBFind(ProductGroupList.DBFindEnum.All)
		_VendorProducts = New VendorProductList
		_VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, GlobalSettings.UserOptions.ImportVendor)
		_AllUPCs.DBFind(ProductUPCList.DBFindEnum.All)
		_PriceListID = GlobalSettings.OnsiteCustomerDetail.PriceListID
		_ProductPricing = New ProductPriceList
		_ProductPricing.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceListID)
		_TaxRate = GlobalSettings.OnsiteCustomerDetail.TaxRate
		VendorEntityID = GlobalSettings.UserOptions.ImportVendor
		' If several groups are named Site Items, the last one found sets the range.
		For Each group As ProductGroup In _ProductGroups
			If group.Name.Trim.ToUpper = "SITE ITEMS" Then
				_SiteMinItemCode = group.MinItemCode
				_SiteMaxItemCode = group.MaxItemCode
			End If
		Next
	End Function

	''' <summary>
	''' Reloads the global site products so the imported changes are seen, then signals completion.
	''' </summary>
	Protected Overrides Function AfterImport() As String
		GlobalSettings.LoadSiteProducts()
		RaiseEvent ImportComplete()
	End Function

	Public Event ImportComplete()
	''' <summary>
	''' Fewer than seven fields returns a default ImportLine with empty strings and IsActive False.
	''' Positions follow TFVendorProductFormat, where the group code comes before the vendor and
	''' sale prices.
	''' </summary>
	Private Function ParseTFProductLine(Line As String, LineNumber As Integer) As ImportLine
		' a chaque ligne, on a SKU,Sale (resident) Price, Vendor(Site) Price, Tax Rate, Description (for Site)
		Dim p() As String = Line.Split(";"c)
		Dim newImportLine As ImportLine
		If p.GetUpperBound(0) < 6 Then
			'Skip
		Else
			newImportLine.SKU = p(0)
			newImportLine.SalePrice = p(3)
			newImportLine.VendorPrice = p(2)
			newImportLine.TaxRate = p(4)
			newImportLine.ShortDescription = p(5)
			newImportLine.GroupCode = p(1)
			' CBool throws if the active column is neither a boolean word nor numeric.
			newImportLine.IsActive = CBool(p(6))
			If _FileVersion > 1 Then
				newImportLine.ShortDescriptionSpanish = p(7)
				newImportLine.TinyDescription = p(8)
				newImportLine.SalesUnit = p(9)
				newImportLine.UnitQty = p(10)
				' The UPC count sits at column 18 with the codes from column 19: a count of 3
				' sizes the array to 3 and fills it from columns 21, 20 and 19, back to front. A
				' non-numeric count leaves UPCs Nothing.
				Dim upcCount As String = p(18)
				If IsNumeric(upcCount) Then
					Dim i As Integer = CType(upcCount, Integer)
					i = upcCount - 1
					ReDim newImportLine.UPCs(i)
					Do While i >= 0
						newImportLine.UPCs(i) = p(19 + i)
						i -= 1
					Loop
				End If
			Else
				' Version 1 files have no unit quantity column, so each line counts as one piece.
				newImportLine.UnitQty = "1"
			End If
			Return newImportLine
		End If
	End Function

	''' <summary>
	''' Zero-based column positions in a product line; the parser uses the same positions as literal
	''' numbers.
	''' </summary>
	Public Enum TFVendorProductFormat As Integer
		ORDERCODE = 0
		GROUPCODE = 1
		VENDORPRICE = 2
		SALEPRICE = 3
		TAXRATE = 4
		SDESCRIPTION = 5
		ISACTIVE = 6
		SDESCRIPTIONSPANISH = 7
		TINYDESCRIPTION = 8
		SALESUNIT = 9
		UNITQTY = 10
		UPCCOUNT = 18
		UPCSTART = 19
	End Enum

	''' <summary>
	''' Zero-based positions in the header line; only VERSION and SITECODE are read.
	''' </summary>
	Private Enum TFVendorProductHeader As Integer
		VERSION = 0
		SITECODE = 1
		PRICELISTID = 2
		PRICELISTNAME = 3
		DATECHANGED = 4
		NUMDATALINES = 5
	End Enum

	''' <summary>
	''' Accepts file version 1 or 2 and throws on any other; a header with fewer than five fields
	''' ends the check without comparing the site code.
	''' </summary>
	Private Function ParseTFVendorProductHeader(Line As String, LineNumber As Integer) As ImportLine
		Dim p() As String = Line.Split(";"c)
		_FileVersion = CLng(p(TFVendorProductHeader.VERSION))
		Select Case _FileVersion
			Case 1, 2
				If p.GetUpperBound(0) < 4 Then
					'Skip
					Exit Function
				End If
			Case Else
				Throw New Exception("Invalid File Version")
		End Select

		' Compared trimmed and case-insensitive; on a mismatch only a Yes answer lets the import
		' go on, while No or Cancel aborts it with an exception.
		If GlobalSettings.Site.Code.Trim.ToUpper = p(TFVendorProductHeader.SITECODE).Trim.ToUpper = False Then
			Dim dialogResult As MsgBoxResult = MsgBox("This pricelist was intended for " & p(TFVendorProductHeader.SITECODE) & ". Do you want to import it anyway?", MsgBoxStyle.YesNoCancel, "Site Code Mismatch")
			If dialogResult = MsgBoxResult.No Or dialogResult = MsgBoxResult.Cancel Then
				Throw New Exception("User cancelled import.")
			End If
			'Warn user about import mismatch: continue if user wants to.
		End If
	End Function

	''' <summary>
	''' Every field is held as text so ProcessImportLine can run its IsNumeric checks and report the
	''' failing line number.
	''' </summary>
	Private Structure ImportLine
		Public SKU As String
		Public ShortDescription As String
		Public SalePrice As String
		Public VendorPrice As String
		Public TaxRate As String
		Public GroupID As String
		Public GroupCode As String
		Public IsActive As Boolean
		Public ShortDescriptionSpanish As String
		Public TinyDescription As String
		Public SalesUnit As String
		Public UnitQty As String
		Public UPCs() As String
	End Structure

	Protected Overrides Function ExportTestLine(LineNumber As Long) As String

	End Function

#End Region

#End Region
End Class
