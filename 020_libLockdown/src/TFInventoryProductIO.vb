''' <summary>
''' Imports inventory bin locations from semicolon-separated lines holding an inventory name, an
''' order code and four bin locations, and updates existing inventory-product records. BeforeImport
''' loads all inventory products, inventory entities and products once, and each line is resolved
''' against those lists and saved. AfterImport reloads site products. A line naming an unknown
''' inventory, product or pairing throws, so the base import stops and rolls back.
''' </summary>
Public Class TFInventoryProductIO
Inherits TFFileFromString


#Region " Import "

  Private Structure ImportLine
    Dim Inventory As String
    Dim OrderCode As String
    Dim BinLocation1 As String
    Dim BinLocation2 As String
    Dim BinLocation3 As String
    Dim BinLocation4 As String
  End Structure

  ''' <summary>
  ''' Values double as column positions: Inventory is field 0 and BinLocation4 is field 5, so
  ''' reordering the members changes parsing.
  ''' </summary>
  Public Enum InventoryProductFormat
    Inventory
    OrderCode
    BinLocation1
    BinLocation2
    BinLocation3
    BinLocation4
  End Enum

  Private _InventoryProducts As New InventoryProductList
  Private _Inventories As New FinancialEntityList
  Private _Products As New ProductList

  Private Function ParseTFInventoryProductLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
    Dim Fields() As String
    Dim Vals As New ImportLine

    ' Splits on ';' itself, not on the Delimiter property, and does not trim fields. Fewer than
    ' six fields throw IndexOutOfRangeException, and extra fields are ignored. "Main;AB1;A1;B2;;"
    ' gives empty values for bins 3 and 4.
    Fields = Line.Split(";")
    Vals.Inventory = Fields(InventoryProductFormat.Inventory)
    Vals.OrderCode = Fields(InventoryProductFormat.OrderCode)
    Vals.BinLocation1 = Fields(InventoryProductFormat.BinLocation1)
    Vals.BinLocation2 = Fields(InventoryProductFormat.BinLocation2)
    Vals.BinLocation3 = Fields(InventoryProductFormat.BinLocation3)
    Vals.BinLocation4 = Fields(InventoryProductFormat.BinLocation4)

    Return Vals
  End Function


  Protected Overrides Function BeforeImport() As String
    _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.All, 0)
    _Inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
    _Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
  End Function

  Protected Overrides Function AfterImport() As String
    GlobalSettings.LoadSiteProducts()
  End Function

  Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
    Dim Fields As ImportLine
    Dim NewInventoryProduct As InventoryProduct

    Fields = ParseTFInventoryProductLine(Line, LineNumber)
    'get inventory record
    Dim Inventory As FinancialEntity = _Inventories.Find(FinancialEntityList.FindEnum.ByName, Fields.Inventory)
    If Inventory Is Nothing Then
      Throw New Exception("Inventory " & Fields.Inventory & " does not exist")
    End If

    'get order code record
    Dim Product As Product = _Products.Find(ProductList.FindEnum.ByOrderCode, Fields.OrderCode)
    If Product Is Nothing Then
      Throw New Exception("Product " & Fields.OrderCode & " does not exist")
    End If

    'find inventory product record that meets the above criteria
    NewInventoryProduct = _InventoryProducts.Find(InventoryProductList.MultiFindEnum.ByProductIDAndInventoryID, Product.ProductID, Inventory.InventoryID)
    ' Only existing pairings are updated; none are created.
    If NewInventoryProduct Is Nothing Then
      Throw New Exception("Could not find inventory product for product " & Product.OrderCode & " in Inventory " & Inventory.Name)
    End If

    'update the record with the new bin locations
    With NewInventoryProduct
      .BinLocation1 = Fields.BinLocation1
      .BinLocation2 = Fields.BinLocation2
      .BinLocation3 = Fields.BinLocation3
      .BinLocation4 = Fields.BinLocation4
    End With
    ' Saved one line at a time; no warning text is returned.
    NewInventoryProduct.DBUpdate(Nothing)
  End Function
#End Region

End Class
