''' <summary>
''' Updates vendor purchase data for existing products from semicolon-separated lines holding SKU,
''' vendor price, sales unit, unit quantity and vendor name, then refreshes site prices.
''' BeforeImport loads products, groups, vendor products, vendors and the current site's customer
''' detail, which supplies the price list ID. Inventory should be set before the import so
''' ProcessImportLine can update matching inventory products. For each line, ProcessImportLine picks
''' the vendor by name, requires the product to exist, and creates or updates its vendor product.
''' AfterImport copies every product's vendor price into the site price list.
''' </summary>
Public Class VendorProductImportCACTAS
    Inherits TFFileFromString
    Private _FileVersion As Integer
    Private _Products As ProductList
    Private _ProductGroups As ProductGroupList
    Private _VendorProducts As VendorProductList
    Private _CustomerDetails As CustomerDetailList
    Private _ProductPricing As ProductPriceList
    Private _PriceListID As Integer
    Private _TaxRate As Integer
    Private _UPCs As ProductUPCList = New ProductUPCList
    Private _AllUPCs As ProductUPCList = New ProductUPCList
    Private _TempUPCs As ProductUPCList = New ProductUPCList
    Private _Vendors As FinancialEntityList = New FinancialEntityList
    Private _SiteMaxItemCode As Integer = 0
    Private _SiteMinItemCode As Integer = 0
    Private VendorEntityID As Integer
    Public Event NewProductCreated()
    Private _Inventory As FinancialEntity
    ''' <summary>
    ''' Setting the inventory loads its products into _InvProducts, where each line looks them up by
    ''' product ID.
    ''' </summary>
    Public Property Inventory() As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(ByVal value As FinancialEntity)
            _Inventory = value
            _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
    End Property
    Private Structure ImportLine
        Dim SKU As String
        Dim VendorPrice As String
        Dim SalesUnit As String
        Dim UnitQty As String
        Dim VendorName As String
    End Structure
    Public Enum TFVendorProductFormat
        ORDERCODE = 0
        VENDORPRICE = 1
        SALESUNIT = 2
        UNITQTY = 3
        VENDORNAME = 4
    End Enum

    Private _InvProducts As InventoryProductList = New InventoryProductList

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim pl As ImportLine = ParseTFProductLine(Line, LineNumber)
        Dim prod As Product
        Dim prodVen1 As VendorProduct
        Dim invProduct As InventoryProduct

        ' SKU and price must be numeric; SKU is later converted with CInt to find the product by
        ' order code.
        If Not IsNumeric(pl.SKU) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric SKU.")
        If Not IsNumeric(pl.VendorPrice) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric site price.")
        If pl.UnitQty = 0 Then Throw New Exception("Line " & LineNumber.ToString & " Unit Quantity cannot be zero.")
        ' Defaults to the first loaded vendor. Any vendor whose trimmed name matches
        ' case-insensitively overrides it, and the last match wins.
        VendorEntityID = CInt(_Vendors(0).EntityID)
        For Each ven As FinancialEntity In _Vendors
            If ven.Name.ToUpper.Trim = pl.VendorName.ToUpper.Trim Then VendorEntityID = CInt(ven.EntityID)
        Next
        ' The vendor product is matched on the SKU text, while the product is matched on the SKU
        ' as an integer order code.
        prodVen1 = _VendorProducts.Find(VendorProductList.FindEnum.ByVendorSKU, pl.SKU, False)
        prod = _Products.Find(ProductList.FindEnum.ByOrderCode, CInt(pl.SKU))
        If prod Is Nothing Then Throw New ArgumentException("NEW PRODUCT NOT ALLOWED: " & pl.SKU)
        invProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, prod.ProductID)
        ' Only when no vendor product exists yet for this SKU does the product get a per-piece
        ' price and the inventory get the vendor link. For example, "12.00" with quantity 24 gives
        ' 1200 / 24 = 50 cents.
        If prodVen1 Is Nothing Then
            prodVen1 = _VendorProducts.NewVendorProduct
            prod.VendorPrice = CInt(CDbl(pl.VendorPrice) * 100 / CDbl(pl.UnitQty))
            If invProduct IsNot Nothing Then
                invProduct.Vendor1ID = VendorEntityID
                invProduct.IsOnsiteItem = True
                invProduct.IsQtyTracked = True
            End If
        End If
        If prod.IsNew Then
            Throw New ArgumentException("NEW PRODUCT NOT ALLOWED: " & pl.SKU)
        Else
            prod.DBUpdate(Nothing)
            If invProduct IsNot Nothing Then invProduct.DBUpdate(Nothing)
        End If
        prodVen1.SKU = pl.SKU
        prodVen1.ProductID = CInt(prod.ProductID)
        prodVen1.SalePiecesPerUnit = CInt(pl.UnitQty)
        ' The vendor product keeps the whole purchase-unit price in cents, so "12.00" stores 1200.
        prodVen1.VendorPrice = CInt(CDbl(pl.VendorPrice) * 100)
        ' EACH, trimmed and in any case, means purchase by the piece; any other value is treated
        ' as a case.
        If pl.SalesUnit.Trim.ToUpper = "EACH" Then
            prodVen1.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Each
        Else
            prodVen1.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Case
        End If
        prodVen1.PurchaseName = prod.ShortDescription
        prodVen1.EntityID = VendorEntityID

        If prodVen1.IsNew Then
            prodVen1.DBNew(Nothing)
        Else
            prodVen1.DBUpdate(Nothing)
        End If

    End Function

    Private Function ParseTFProductLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim pl As ImportLine
        Dim i As String()
        i = Line.Split(";"c)
        pl.SKU = i(TFVendorProductFormat.ORDERCODE)
        pl.VendorPrice = i(TFVendorProductFormat.VENDORPRICE)
        pl.SalesUnit = i(TFVendorProductFormat.SALESUNIT)
        pl.UnitQty = i(TFVendorProductFormat.UNITQTY)
        pl.VendorName = i(TFVendorProductFormat.VENDORNAME)
        Return pl
    End Function

    ''' <summary>
    ''' Throws when no customer detail has the site's code; otherwise the first match supplies the
    ''' price list and tax rate. The SITE ITEMS group supplies the item code range.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Products = New ProductList
        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        GlobalSettings.LoadSiteProducts()
        _ProductGroups = New ProductGroupList
        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
        _VendorProducts = New VendorProductList
        _VendorProducts.DBFind(VendorProductList.DBFindEnum.All, 0)
        _Vendors = New FinancialEntityList
        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
        _CustomerDetails = New CustomerDetailList
        _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)
        _CustomerDetails.ActivateFilter("Code = '" & GlobalSettings.Site.Code & "'", "", DataViewRowState.CurrentRows)
        'Need to load all the UPCs
        _AllUPCs.DBFind(ProductUPCList.DBFindEnum.All, 0)
        If _CustomerDetails.Count < 1 Then
            Throw New Exception("No site specified that matches the current site code")
        End If
        _PriceListID = _CustomerDetails(0).PriceListID
        _ProductPricing = New ProductPriceList
        _TaxRate = _CustomerDetails(0).TaxRate
        For Each pg As ProductGroup In _ProductGroups
            If pg.Name.Trim.ToUpper = "SITE ITEMS" Then
                _SiteMinItemCode = pg.MinItemCode
                _SiteMaxItemCode = pg.MaxItemCode
            End If
        Next
    End Function

    Protected Overrides Function AfterImport() As String
        Dim prod As Product
        Dim pricing As ProductPrice
        Dim products As ProductList = New ProductList
        Dim prices As ProductPriceList = New ProductPriceList


        products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceListID)
        ' Every product gets a row in the site price list. New rows start inactive and taxable,
        ' and both new and existing rows take SitePrice from VendorPrice and the tax rate from
        ' OnsiteCustomerDetail.
        For Each prod In products
            pricing = prices.Find(ProductPriceList.FindEnum.ByProductID, prod.ProductID)
            If pricing Is Nothing Then pricing = prices.NewProductPrice
            If pricing.IsNew Then
                'This is a new price item
                pricing.IsActive = False
                pricing.SitePrice = prod.VendorPrice
                pricing.PriceListID = _PriceListID
                pricing.IsTaxable = True
                pricing.TaxRate = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate
                pricing.ProductID = CInt(prod.ProductID)
                pricing.DBNew(Nothing)
            Else
                pricing.SitePrice = prod.VendorPrice
                pricing.TaxRate = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate
                pricing.DBUpdate(Nothing)
            End If
        Next
        ' Site products are reloaded after the price writes, then listeners are notified.
        GlobalSettings.LoadSiteProducts()
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    Protected Overrides Function ExportTestLine(ByVal LineNumber As Long) As String

    End Function
End Class
