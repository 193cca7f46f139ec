''' <summary>
''' Sets reorder quantities from semicolon-delimited lines, each holding an order code and a new
''' reorder point. Each line's order code is looked up as a product, and the matching
''' inventory-product record is searched in a list loaded when Inventory is set. The record's
''' reorder quantity is then saved and the site product cache reloaded. Inventory must be assigned
''' before importing, because its setter fills the list every line is matched against.
''' ImportComplete is raised once the import has finished.
''' </summary>
Public Class ReorderPointIO
	Inherits TFFileFromString

	Private _Products As New ProductList
	Private Structure ImportLine
		Dim OrderCode As String
		Dim ReorderPoint As String
	End Structure
	Private _Line As ImportLine
	Private _Inventory As FinancialEntity
	Private _InvProducts As New InventoryProductList
	Public Enum TFReorderPointIOFormat
		OrderCode
		ReorderPoint
	End Enum


	Public Property Inventory() As FinancialEntity
		Get
			Return _Inventory
		End Get
		Set(ByVal value As FinancialEntity)
			_Inventory = value
			' Dereferences value, so Inventory cannot be set to Nothing; the rows loaded here are
			' the only ones ProcessImportLine searches.
			_InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
		End Set
	End Property

	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

		' A line with fewer than two fields comes back as an empty ImportLine, and IsNumeric of
		' Nothing is False, so such a line fails the order-code check below.
		Dim Info As ImportLine = ParseReorderPointLine(Line, LineNumber)
		If Not IsNumeric(Info.OrderCode) Then
			Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric order code.")
		End If
		If Not IsNumeric(Info.ReorderPoint) Then
			Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric reorder point.")
		End If
		_Products.DBFind(True, ProductList.DBFindEnum.ByOrderCode, Info.OrderCode)
		Dim Product As Product
		If _Products.Count > 0 Then
			' When several products share an order code, the first one returned is used.
			Product = _Products.Item(0)

		Else
			Throw New Exception("Missing Product : " & Info.OrderCode)

		End If

		Dim InvProd As InventoryProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID)

		InvProd.QtyReorder = Info.ReorderPoint
		InvProd.DBUpdate()

		' Runs once per imported line, after that line's update has been saved.
		GlobalSettings.LoadSiteProducts()

	End Function

	Protected Overrides Function BeforeImport() As String

	End Function

	Protected Overrides Function AfterImport() As String
		RaiseEvent ImportComplete()
	End Function

	Public Event ImportComplete()

	Private Function ParseReorderPointLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

		Dim ExplodedLine() As String = Line.Split(";")
		' A line with no semicolon, such as "1001", has upper bound 0 and returns the default
		' ImportLine; fields after the second are ignored.
		If ExplodedLine.GetUpperBound(0) < 1 Then
			Exit Function
		End If

		Dim ImportInfo As ImportLine

		ImportInfo.OrderCode = ExplodedLine(TFReorderPointIOFormat.OrderCode)
		ImportInfo.ReorderPoint = ExplodedLine(TFReorderPointIOFormat.ReorderPoint)

		Return ImportInfo

	End Function
End Class
