''' <summary>
''' Imports inventory counts from comma-separated lines of item code, counted quantity and cost, and
''' exports current quantities in the same column order. BeforeImport loads the site price list, its
''' prices and all products. ProcessImportLine turns each line into an adjustment detail when the
''' count differs from stock and, outside union mode, reprices and reactivates the product.
''' AfterImport posts the details as one adjustment, deactivates products the file never named in
''' non-union mode, and raises ImportComplete.
''' </summary>
Public Class SyvoniaInventoryAdjustIO
	Inherits TFFileFromString
    ''' <summary>
    ''' Product IDs matched during the current import; AfterImport deactivates every product not
    ''' listed here.
    ''' </summary>
    Private _ProductsFound As New ArrayList
    ''' <summary>
    ''' Adjustment details gathered line by line and posted together in AfterImport.
    ''' </summary>
    Private _RcptDetails As New InventoryDetailList
	Private _Detail As InventoryDetail
	Private _Inventory As FinancialEntity
	Private _PriceLists As New PriceListList
    Private _PriceList As PriceList
    Private _Prices As New ProductPriceList
	Private _Products As New ProductList
	Private _Line As ImportLine
    ''' <summary>
    ''' Names the three import columns in file order.
    ''' </summary>
    Public Enum TFInventoryAdjustIOFormat
        ItemCode
        AdjustQty
        TotalCost
    End Enum

	Public Property Inventory As FinancialEntity
		Get
			Return _Inventory
		End Get
		Set(value As FinancialEntity)
			_Inventory = value
		End Set
	End Property
	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		Dim ExMessage As String = ""
		Dim ImportLine = ParseInventoryAdjustLine(Line, LineNumber)
        Dim Customer As FinancialEntity
        Dim List() As String
        ' A line whose item code has no digits, or that had fewer than three fields, is skipped
        ' without error.
        If Not IsNumeric(ImportLine.ItemCode) Then
		Else
			' A missing or non-numeric quantity counts as zero, while a bad cost stops the import
			' with the line number.
			If Not IsNumeric(ImportLine.AdjustQty) Then ImportLine.AdjustQty = "0"
			If Not IsNumeric(ImportLine.TotalCost) Then
				Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric total cost.")
			End If
			Dim Product As Product = _Products.Find(ProductList.FindEnum.ByOrderCode, ImportLine.ItemCode)
            If Not Product Is Nothing Then
                Dim Price As ProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, Product.ProductID)
                ' The file quantity is a target count, so the detail records only the difference.
                ' A count of 10 against 7 available gives 3 units, and against 12 it gives -2; an
                ' equal count adds no detail.
                If CDbl(ImportLine.AdjustQty) - Product.GetQtyAvailable(Nothing, GlobalSettings.InventoryLocations, Date.Now, True) <> 0 Then
                    _Detail = _RcptDetails.NewInventoryDetail
                    _Detail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentCount
                    _Detail.DateReceived = Now
                    _Detail.DateOrdered = Now
                    _Detail.ProductID = Product.ProductID
                    _Detail.ProductOrderCode = Product.OrderCode
                    _Detail.SalePiecesPerUnit = 1
                    _Detail.UnitsReceived = CDbl(ImportLine.AdjustQty) - Product.GetQtyAvailable(Nothing, GlobalSettings.InventoryLocations, Date.Now, True)
                    ' Cost is scaled by 100 and multiplied by the unit difference, so a cost of
                    ' 1.25 with 3 units gives 375.
                    _Detail.UnitRcvTotalAmount = CDbl(ImportLine.TotalCost) * 100R * _Detail.UnitsReceived
                End If
                ' Outside union mode the cost also becomes the product's sale price and its
                ' resident and site prices on the price list.
                If Not GlobalSettings.UserOptions.UnionInventoryImport Then
                    Product.IsActive = True
                    Product.SalePrice = CDbl(ImportLine.TotalCost) * 100R
                    Product.DBUpdate()
                    If Price IsNot Nothing Then
                        Price.IsActive = True
                        Price.ResidentPrice = CDbl(ImportLine.TotalCost) * 100R
                        Price.SitePrice = CDbl(ImportLine.TotalCost) * 100R
                        Price.DBUpdate()
                    End If
                End If
                ' Recorded whether or not a detail was created, so a product whose count matched
                ' stock still escapes deactivation.
                _ProductsFound.Add(Product.ProductID)
            End If
        End If

	End Function

    ''' <summary>
    ''' Must run before any line is processed because the product and price lookups read the lists
    ''' loaded here. The price list comes from the first site customer detail, and _Prices is only
    ''' reloaded when that price list is found.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _RcptDetails.Clear()
        _ProductsFound.Clear()
        Dim Customer As CustomerDetail = GlobalSettings.CustomerSiteDetails.Item(0)
        _PriceLists.DBFind(PriceListList.DBFindEnum.ByID, Customer.PriceListID)
        If _PriceLists.Count > 0 Then
            _PriceList = _PriceLists.Item(0)
            _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)
        End If
        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
    End Function


	Protected Overrides Function AfterImport() As String
		If _RcptDetails.Count > 0 Then
			' All details go out as one adjustment, numbered one past the last adjustment number
			' in the options.
			_RcptDetails.InventoryAdjustment(Transaction.InventoryAdjustType.InventoryCount, GlobalSettings.Database, Nothing, _Inventory, GlobalSettings.UserOptions.InvAdjustNumberLast + 1, "Automatic Inventory Adjustment", Date.Now, Date.Now, "", 0, 0)
        End If
        If Not GlobalSettings.UserOptions.UnionInventoryImport Then
            ' Products absent from the file are deactivated, so a file that lists only some
            ' products deactivates all the rest.
            For Each CheckProduct As Product In _Products
                If Not _ProductsFound.Contains(CheckProduct.ProductID) Then
                    CheckProduct.IsActive = False
                    CheckProduct.DBUpdate()
                End If
            Next
        End If
        RaiseEvent ImportComplete()
	End Function

	Public Event ImportComplete()

	Private Function ParseInventoryAdjustLine(Line As String, LineNumber As Integer) As ImportLine
		Dim Lines() As String = Line.Split(","c)
		Dim NewLine As ImportLine
		' Fewer than three comma-separated fields returns an empty structure, which
		' ProcessImportLine then skips.
		If Lines.GetUpperBound(0) < 2 Then
		Else
			NewLine.ItemCode = Lines(0).Trim
			' Strips every non-digit from a non-numeric code, so "AB-123" becomes "123".
			If Not IsNumeric(NewLine.ItemCode) Then
                Dim replaceRegex As New System.Text.RegularExpressions.Regex("[^0-9]")
                Dim replacementText As String = replaceRegex.Replace(NewLine.ItemCode, String.Empty)
                NewLine.ItemCode = replacementText
            End If
			NewLine.AdjustQty = Lines(1).Trim
			NewLine.TotalCost = Lines(2).Trim
			Return NewLine
		End If
	End Function

    Private Structure ImportLine
        Dim ItemCode As String
		Dim AdjustQty As String
		Dim TotalCost As String
	End Structure

	Public Function Export(Customer As FinancialEntity) As String
		Dim Products As New ProductList
		Dim QOH As Integer = 0
        Dim Prices As New ProductPriceList
        Dim CustomerSiteDetails As New CustomerDetailList
		CustomerSiteDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, Customer.EntityID)
		' Uses the customer's first site detail for the price list.
		Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, CustomerSiteDetails.Item(0).PriceListID)
		Products.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
		Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
		FileContents &= "ItemCode;AdjustQty;TotalCost" & vbNewLine
        Dim Product As Product
        ' Only active prices whose product is also active produce a row: order code, quantity on
        ' hand, and 0 in the cost column.
        For Each ProductPrice As ProductPrice In Prices
            If ProductPrice.IsActive Then
                Product = Products.Find(ProductList.FindEnum.ByProductID, ProductPrice.ProductID)
                If Product IsNot Nothing Then
                    QOH = Product.GetQtyAvailable(Nothing, GlobalSettings.InventoryLocations, Date.Now, True)
                    FileContents &= Product.OrderCode & ","
                    FileContents &= QOH & ","
                    FileContents &= "0" & vbNewLine
                End If
			End If
		Next

		' The returned path lies in the customer's IO folder, stamped to the second.
		FileName = System.IO.Path.Combine(Customer.GetCustomerIOPath(True), "InventoryLevels" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")
		ExportFile()
		Return FileName

	End Function

End Class
