' Links vendors to products from a semicolon-separated file, where each line names a vendor, an
' order code, the vendor's SKU, a description, case quantity, case cost and an optional vendor
' priority. BeforeImport loads all vendor entities once. ProcessImportLine parses the line and
' resolves the vendor by name, the product by order code and the product's inventory record. It
' then creates or updates the vendor product keyed by vendor SKU. For priority 1 to 5 it also
' stores the vendor in the matching slot of the inventory record.
Imports libLockdown.Globals

Public Class StandardVendorProductImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Zero-based semicolon column positions: Vendor is 0, OrderCode 1, SKU 2, Description 3,
    ''' CaseQty 4, CaseCost 5, and the optional priority 6.
    ''' </summary>
    Public Enum ImportFormat
        Vendor
        OrderCode
        SKU
        Description
        CaseQty
        CaseCost
        VendorSource
    End Enum

    ''' <summary>
    ''' A priority picks which VendorNID slot of the inventory record receives the vendor, and 0
    ''' picks no slot.
    ''' </summary>
    Public Enum VendorSourceType
        UnknownVendor
        PrimaryVendor
        SecondaryVendor
        TertiaryVendor
        Quaternary
        Quinary
    End Enum

    ''' <summary>
    ''' All fields are kept as text and converted in ProcessImportLine, where non-numeric quantity,
    ''' price or priority makes CInt throw.
    ''' </summary>
    Private Structure ImportLine
        Public Vendor As String
        Public SKU As String
        Public Description As String
        Public OrderCode As String
        Public VendorPrice As String
        Public UnitQty As String
        Public VendorSource As String
    End Structure

    Private _Vendors As New FinancialEntityList
    Private _VendorProducts As New VendorProductList

    Protected Overrides Function BeforeImport() As String
        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim Parse As ImportLine
        Dim Vendor As FinancialEntity
        Dim VendorProduct As VendorProduct
        Dim Product As Product
        Dim InventoryList As New InventoryProductList
        Dim InventoryProduct As New InventoryProduct

        Parse = ParseTFProductLine(Line, LineNumber)

        ' Lines with an empty or missing SKU, including lines too short to parse, are skipped
        ' without error.
        If Not Parse.SKU Is Nothing AndAlso Parse.SKU.Length > 0 Then

            ' A vendor, product or inventory record that cannot be found throws, so nothing from
            ' this line is saved.
            Vendor = _Vendors.Find(FinancialEntityList.FindEnum.ByName, Parse.Vendor)
            If Vendor Is Nothing Then
                Throw New Exception("Could not find vendor " & Parse.Vendor)
            End If

            Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, Parse.OrderCode)
            If Product Is Nothing Then
                Throw New Exception("Could not find product " & Parse.OrderCode)
            End If

            InventoryList.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, Product.ProductID)

            If InventoryList.Count > 0 Then
                ' Only the first inventory record found for the product is updated.
                InventoryProduct = InventoryList.Item(0)
            Else
                Throw New Exception("Could not find inventory product " & Parse.OrderCode)
            End If

            ' The vendor's active vendor products are reloaded on every line, and an SKU with no
            ' match gets a new vendor product.
            _VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDActive, Vendor.EntityID)
            VendorProduct = _VendorProducts.Find(VendorProductList.FindEnum.ByVendorSKU, Parse.SKU, True)

            If VendorProduct Is Nothing Then
                VendorProduct = _VendorProducts.NewVendorProduct
            End If

            VendorProduct.EntityID = CInt(Vendor.EntityID)
            VendorProduct.SKU = Parse.SKU
            VendorProduct.ProductID = Product.ProductID
            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Case
            VendorProduct.SalePiecesPerUnit = CInt(Parse.UnitQty)
            VendorProduct.PurchaseName = Parse.Description
            ' CInt rounds fractional text to the nearest integer with halves going to even, so
            ' "12.5" becomes 12.
            VendorProduct.VendorPrice = CInt(Parse.VendorPrice)
            VendorProduct.IsActive = True
            ' Priority 0 leaves every vendor slot as it is, and a priority fills only its own slot
            ' without clearing the vendor from other slots.
            Select Case CInt(Parse.VendorSource)
                Case VendorSourceType.UnknownVendor

                Case VendorSourceType.PrimaryVendor
                    InventoryProduct.Vendor1ID = CInt(Vendor.EntityID)
                Case VendorSourceType.SecondaryVendor
                    InventoryProduct.Vendor2ID = CInt(Vendor.EntityID)
                Case VendorSourceType.TertiaryVendor
                    InventoryProduct.Vendor3ID = CInt(Vendor.EntityID)
                Case VendorSourceType.Quaternary
                    InventoryProduct.Vendor4ID = CInt(Vendor.EntityID)
                Case VendorSourceType.Quinary
                    InventoryProduct.Vendor5ID = CInt(Vendor.EntityID)
            End Select

            VendorProduct.DBUpdate(Nothing)
            InventoryProduct.DBUpdate(Nothing)

        End If


    End Function

    Private Function ParseTFProductLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Cells() As String

        Cells = Line.Split(";")

        ' A line with fewer than six columns returns an empty SKU, so it is skipped.
        If Cells.Length <= ImportFormat.CaseCost Then
            Exit Function
        End If

        ' Assigning through the function name fills the structure that is returned.
        With ParseTFProductLine
            .Vendor = Cells(ImportFormat.Vendor)
            .SKU = Cells(ImportFormat.SKU)
            .OrderCode = Cells(ImportFormat.OrderCode)
            .Description = Cells(ImportFormat.Description)
            .VendorPrice = Cells(ImportFormat.CaseCost)
            .UnitQty = Cells(ImportFormat.CaseQty)
            ' The priority column may be missing or blank, and then it counts as 0.
            If Cells.Length > ImportFormat.VendorSource Then
                If Cells(ImportFormat.VendorSource).Trim().Length = 0 Then
                    .VendorSource = VendorSourceType.UnknownVendor
                Else
                    ' Only values that pass IsInteger and lie between 1 and 5 are accepted, so "3"
                    ' is kept while "0" or "6" throws out of ProcessImportLine.
                    If IsInteger(Cells(ImportFormat.VendorSource)) AndAlso (Cells(ImportFormat.VendorSource) > VendorSourceType.UnknownVendor And Cells(ImportFormat.VendorSource) < VendorSourceType.Quinary + 1) Then
                        .VendorSource = Cells(ImportFormat.VendorSource).Trim

                    Else
                        .VendorSource = VendorSourceType.UnknownVendor
                        Throw New Exception("Invalid Vendor Priority for " & .Vendor & ". Must be 1-5")
                    End If

                End If
            Else
                .VendorSource = VendorSourceType.UnknownVendor
            End If

        End With
    End Function

End Class
