Imports System.IO
Imports System.Text

''' <summary>
''' The TF product file: one line per product, fields separated by '|' in the order of
''' clTFProductIOCC.TFProductIOFormat (order code, group code, vendor price, sale price, tax rate,
''' description, active, Spanish description, tiny description, sale unit, unit quantity, exempt
''' amount, indigent, out of stock, phonetic description); prices in dollars. A warehouse exports it
''' for a customer site (ExportProductList, priced by the customer's price list when the lookups were
''' preloaded), and a site imports it (Import) into its products.
''' </summary>
Public Class TFProductIO
	Inherits TFProductIOBase

	Public Enum TFProductFileType
		''' <summary>The full product file of the site's own products.</summary>
		TFProducts
		''' <summary>The customer site's product list (menu.txt in its IO folder).</summary>
		Products
		''' <summary>The products the customer site buys in bulk (vendorproducts.txt).</summary>
		VendorProducts
		''' <summary>The products of one vending machine, returned in FileContents.</summary>
		VendingMachineItem
	End Enum

	Private Const Separator As Char = "|"c

	''' <summary>
	''' The file updates the price lists of vending machines rather than the products' own prices;
	''' such an import leaves existing products' prices as they are.
	''' </summary>
	Public Property IsVendingPricelistOverride As Boolean

	Private _Customer As FinancialEntity
	Private _CustomerDetail As CustomerDetail
	Private _PriceList As PriceList
	Private _Prices As ProductPriceList
	Private _Products As ProductList

	''' <summary>
	''' Hands in the lookups an export uses, so exports for many customers read the database once.
	''' UPCs and product groups are read from GlobalSettings.
	''' </summary>
	Public Sub PreloadDatabaseLookups(ByVal Customer As FinancialEntity, ByVal Detail As CustomerDetail, ByVal UPCs As Object, ByVal ProductGroups As Object, ByVal PriceList As PriceList, ByVal Prices As ProductPriceList, ByVal Products As ProductList)
		_Customer = Customer
		_CustomerDetail = Detail
		_PriceList = PriceList
		_Prices = Prices
		_Products = Products
	End Sub

#Region "Export"

	''' <summary>
	''' Writes the product file for the customer. Only active products go out, and with a price list
	''' preloaded only those with an active price on it, at its site price.
	''' </summary>
	Public Function ExportProductList(ByVal Customer As FinancialEntity, Optional ByVal Type As TFProductFileType = TFProductFileType.Products, Optional ByVal streamExport As Stream = Nothing, Optional ByVal IncludeInactive As Boolean = False, Optional ByVal WriteFile As Boolean = True, Optional ByVal Upload As Boolean = False) As String
		If _Products Is Nothing Then
			_Products = New ProductList
			_Products.DBFind(True, ProductList.DBFindEnum.AllProducts)
		End If
		_FileContents.Clear()
		For Each P As Product In _Products
			Dim SalePrice As Integer = P.SalePrice
			Dim TaxRate As Double = P.TaxRatePercent
			Dim IsActive As Boolean = P.IsActive
			Dim IsIndigent As Boolean = False
			Dim OutOfStock As Boolean = P.WarehouseOutOfStock
			If _Prices IsNot Nothing Then
				Dim Price As ProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, P.ProductID)
				If Price Is Nothing Then Continue For
				SalePrice = Price.SitePrice
				TaxRate = Price.TaxRatePercent
				IsActive = IsActive AndAlso Price.IsActive
				IsIndigent = Price.IsIndigent
				OutOfStock = OutOfStock OrElse Price.OutOfStock
			End If
			If Not IsActive AndAlso Not IncludeInactive Then Continue For
			Dim GroupCode As String = ""
			If P.Group IsNot Nothing Then GroupCode = CStr(P.Group.GroupCode)
			_FileContents.Append(ProductLine(P.OrderCode, GroupCode, P.VendorPrice, SalePrice, TaxRate, P.ShortDescription, IsActive,
				P.ShortDescriptionSpanish, P.TinyDescription, P.SalesUnit, P.PiecesSold, P.ExemptAmount, IsIndigent, OutOfStock, P.PhoneticDescription))
			_FileContents.Append(vbCrLf)
		Next

		If Type = TFProductFileType.VendingMachineItem OrElse Not WriteFile Then Return _FileContents.ToString
		If FileName Is Nothing OrElse FileName.Trim.Length = 0 Then
			Dim Folder As String = If(Customer IsNot Nothing AndAlso Type <> TFProductFileType.TFProducts, Customer.GetCustomerIOPath(True), GlobalSettings.StationConfig.SiteFolder)
			FileName = Path.Combine(Folder, If(Type = TFProductFileType.VendorProducts, "vendorproducts.txt", "menu.txt"))
		End If
		Return ExportFile(streamExport)
	End Function

	Private Shared Function ProductLine(ByVal OrderCode As Integer, ByVal GroupCode As String, ByVal VendorPrice As Integer, ByVal SalePrice As Integer, ByVal TaxRate As Double, ByVal Description As String, ByVal IsActive As Boolean,
			ByVal Spanish As String, ByVal Tiny As String, ByVal SaleUnit As Integer, ByVal UnitQty As Integer, ByVal ExemptAmount As Integer, ByVal IsIndigent As Boolean, ByVal OutOfStock As Boolean, ByVal Phonetic As String) As String
		Dim Fields() As String = {CStr(OrderCode), GroupCode, (VendorPrice / 100D).ToString("0.00"), (SalePrice / 100D).ToString("0.00"), TaxRate.ToString("0.####"), Clean(Description), If(IsActive, "1", "0"),
			Clean(Spanish), Clean(Tiny), CStr(SaleUnit), CStr(UnitQty), (ExemptAmount / 100D).ToString("0.00"), If(IsIndigent, "1", "0"), If(OutOfStock, "1", "0"), Clean(Phonetic)}
		Return String.Join(Separator, Fields)
	End Function

	Private Shared Function Clean(ByVal Value As String) As String
		If Value Is Nothing Then Return ""
		Return Value.Replace(Separator, " "c).Replace(vbCr, " ").Replace(vbLf, " ")
	End Function

	Protected Overrides Function ExportTestLine(ByVal LineNumber As Long) As String
		Return ProductLine(CInt(1000 + LineNumber), "1", 100, 150, 0, "Test product " & LineNumber, True, "", "", 1, 1, 0, False, False, "") & vbCrLf
	End Function

#End Region

#Region "Import"

	Protected Overrides Function BeforeImport() As String
		If Inventory Is Nothing Then Throw New ArgumentException("The inventory location must be set before a product import.")
		_Products = New ProductList
		Return ""
	End Function

	''' <summary>
	''' Adds the product the line describes, or updates the one with its order code.
	''' </summary>
	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		Dim F() As String = Line.Split(Separator)
		If F.Length <= clTFProductIOCC.TFProductIOFormat.SDESCRIPTION Then Return "Line " & LineNumber & " has too few fields." & vbNewLine
		Dim OrderCode As String = F(clTFProductIOCC.TFProductIOFormat.ORDERCODE).Trim
		If Not IsNumeric(OrderCode) Then Throw New Exception("Line " & LineNumber & " has a non-numeric order code.")

		_Products.DBFind(True, ProductList.DBFindEnum.ByOrderCode, OrderCode)
		Dim P As Product = If(_Products.Count > 0, _Products.Item(0), _Products.NewProduct())
		Dim IsNewProduct As Boolean = P.IsNew
		P.OrderCode = CInt(OrderCode)
		P.ShortDescription = F(clTFProductIOCC.TFProductIOFormat.SDESCRIPTION).Trim
		If IsNewProduct OrElse Not IsVendingPricelistOverride Then
			P.VendorPrice = Cents(F(clTFProductIOCC.TFProductIOFormat.VENDORPRICE))
			P.SalePrice = Cents(F(clTFProductIOCC.TFProductIOFormat.SALEPRICE))
			P.TaxRatePercent = Val(F(clTFProductIOCC.TFProductIOFormat.TAXRATE))
		End If
		If F.Length > clTFProductIOCC.TFProductIOFormat.ISACTIVE Then P.IsActive = Field(F, clTFProductIOCC.TFProductIOFormat.ISACTIVE) = "1"
		If F.Length > clTFProductIOCC.TFProductIOFormat.SDESCRIPTIONSPANISH Then P.ShortDescriptionSpanish = Field(F, clTFProductIOCC.TFProductIOFormat.SDESCRIPTIONSPANISH)
		If F.Length > clTFProductIOCC.TFProductIOFormat.TINYDESCRIPTION Then P.TinyDescription = Field(F, clTFProductIOCC.TFProductIOFormat.TINYDESCRIPTION)
		If F.Length > clTFProductIOCC.TFProductIOFormat.SALEUNIT AndAlso IsNumeric(Field(F, clTFProductIOCC.TFProductIOFormat.SALEUNIT)) Then P.SalesUnit = CInt(Field(F, clTFProductIOCC.TFProductIOFormat.SALEUNIT))
		If F.Length > clTFProductIOCC.TFProductIOFormat.UNITQTY AndAlso IsNumeric(Field(F, clTFProductIOCC.TFProductIOFormat.UNITQTY)) Then P.PiecesSold = CInt(Field(F, clTFProductIOCC.TFProductIOFormat.UNITQTY))
		If F.Length > clTFProductIOCC.TFProductIOFormat.EXEMPTAMOUNT Then P.ExemptAmount = Cents(Field(F, clTFProductIOCC.TFProductIOFormat.EXEMPTAMOUNT))
		If F.Length > clTFProductIOCC.TFProductIOFormat.OUTOFSTOCK Then P.WarehouseOutOfStock = Field(F, clTFProductIOCC.TFProductIOFormat.OUTOFSTOCK) = "1"
		If F.Length > clTFProductIOCC.TFProductIOFormat.PHONETICDESC Then P.PhoneticDescription = Field(F, clTFProductIOCC.TFProductIOFormat.PHONETICDESC)
		Dim GroupCode As String = F(clTFProductIOCC.TFProductIOFormat.GROUPCODE).Trim
		If GroupCode.Length > 0 Then P.AssignGroupCode(GroupCode)

		If IsNewProduct Then P.DBNew() Else P.DBUpdate()
		' A new product is stocked at the import's inventory, as the Products screen stocks it.
		If IsNewProduct Then
			Dim Stocked As InventoryProduct = New InventoryProductList().NewInventoryProduct
			Stocked.InventoryID = Inventory.InventoryID
			Stocked.ProductID = P.ProductID
			Stocked.DBNew()
		End If
		Return ""
	End Function

	Private Shared Function Field(ByVal F() As String, ByVal Index As Integer) As String
		Return F(Index).Trim
	End Function

	Private Shared Function Cents(ByVal Dollars As String) As Integer
		Return CInt(Math.Round(Val(Dollars.Trim.TrimStart("$"c)) * 100))
	End Function

#End Region

End Class
