' Imports products from a quoted, comma-separated text file into the product, product group, price
' and restriction tables for one inventory, then runs a tax import. Setting Inventory loads that
' inventory's product links, and BeforeImport refuses to run without it before it caches products,
' groups, prices, price lists and the two restriction limit lists that ProcessImportLine searches.
' ProcessImportLine parses each line after the first, creates or updates the product, its group,
' its restriction limits and its onsite price, and records each handled product in a shared count
' and ID list. AfterImport uses that list to deactivate products absent from the file, imports tax
' rates when their file exists, and raises ImportComplete.
Imports clDatabase

Public Class CashlessProductImport
    Inherits TFProductIOBase

    ''' <summary>
    ''' Zero-based field positions within a parsed line, so OrderCode is field 0 and Restriction is
    ''' field 4.
    ''' </summary>
    Public Enum ProductFormat As Integer
        OrderCode
        Description
        ProductGroup
        Price
        Restriction
    End Enum


    ''' <summary>
    ''' One parsed file line, with Price already converted to cents.
    ''' </summary>
    Private Structure ProductImportLine
        Public OrderCode As String
        Public Description As String
        Public ProductGroup As String
        Public Price As Integer
        Public Restriction As String
    End Structure

    ''' <summary>
    ''' Prices for every product on every price list, loaded once; ProcessImportLine filters it to
    ''' one product to count how many price lists that product already has a row on.
    ''' </summary>
    Private _ProductPriceList As New ProductPriceList
    Private _Products As New ProductList
    ''' <summary>
    ''' Only the rows of the onsite customer's price list, which is the price row ProcessImportLine
    ''' finally writes.
    ''' </summary>
    Private _Prices As New ProductPriceList
    Private _PriceListList As New PriceListList
    Private _ProductGroups As New ProductGroupList
    ''' <summary>
    ''' Limit rows under the restriction IDs held in the CashlessMaleRestriction and
    ''' CashlessFemaleRestriction user options respectively.
    ''' </summary>
    Private _MaleRestrictionLimits As New RestrictionLimitList
    Private _FemaleRestrictionLimits As New RestrictionLimitList
    Private _Inventory As FinancialEntity
    Private _InventoryProducts As New InventoryProductList
    ''' <summary>
    ''' Product IDs created or updated in this run; AfterImport deactivates linked products missing
    ''' from it.
    ''' </summary>
    Private _ImportedProducts As New ArrayList
    ''' <summary>
    ''' Counts the same products as _ImportedProducts and decides whether AfterImport deactivates
    ''' anything.
    ''' </summary>
    Private _ProductCount As Integer = 0

    Public Overrides Property Inventory() As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(ByVal value As FinancialEntity)
            _Inventory = value
            ' Assigning Nothing fails here with a NullReferenceException on EntityID, so the links
            ' are always for a real entity.
            _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
    End Property

    Private Function ParseProductLine(ByVal Line As String) As ProductImportLine
        Dim Fields() As String

        ' Example: "A1","Cola","Drinks","1.25","Male" becomes A1|Cola|Drinks|1.25|Male after both
        ' replaces and splits into five fields.
        Line = Line.Replace(""",""", "|")
        Line = Line.Replace("""", "")
        Fields = Line.Split("|"c)

        Dim ImportLine As New ProductImportLine

        ' A line with fewer than five fields throws an IndexOutOfRangeException here or on a later
        ' field.
        ImportLine.OrderCode = Fields(ProductFormat.OrderCode)
        ImportLine.Description = Fields(ProductFormat.Description)

        ' Group names longer than 20 characters are cut to their first 20 before being matched or
        ' created.
        If Fields(ProductFormat.ProductGroup).Length > 20 Then
            ImportLine.ProductGroup = Fields(ProductFormat.ProductGroup).Substring(0, 20)
        Else
            ImportLine.ProductGroup = Fields(ProductFormat.ProductGroup)
        End If

        ' The price is stored in cents, so 1.25 becomes 125. The text is read with the invariant
        ' culture, and any part of a cent is rounded when assigned to the Integer.
        ImportLine.Price = Decimal.Parse(Fields(ProductFormat.Price), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture) * 100
        ImportLine.Restriction = Fields(ProductFormat.Restriction)

        Return ImportLine

    End Function

    Protected Overrides Function BeforeImport() As String
        ' ProcessImportLine and AfterImport both search the inventory links, so the run stops here
        ' when no inventory was chosen.
        If _Inventory Is Nothing Then
            Throw New Exception("Inventory not set for product import.")
        End If

        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts)

        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)

        Try
            ' Any failure of this lookup, including a missing onsite customer detail, is rethrown
            ' with this message and without the original exception.
            _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, GlobalSettings.OnsiteCustomerDetail.PriceListID)
        Catch ex As Exception
            Throw New Exception("The onsite customer or the onsite customer's price list is not set.")
        End Try

        _ProductPriceList.DBFind(ProductPriceList.DBFindEnum.All, Nothing)
        _PriceListList.DBFind(PriceListList.DBFindEnum.All, Nothing)

        _MaleRestrictionLimits.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, GlobalSettings.UserOptions.CashlessMaleRestriction)
        _FemaleRestrictionLimits.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, GlobalSettings.UserOptions.CashlessFemaleRestriction)
    End Function

    Protected Overloads Overrides Function AfterImport() As String
        Dim Results As String

        'Make sure there are products before deactivating any
        If _ProductCount > 30 Then
            ' With 30 or fewer products handled nothing is deactivated, so a short or header-only
            ' file leaves the catalogue as it was.
            For Each Product As Product In _Products
                Dim InvProduct As InventoryProduct = _InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID)
                ' Only products linked to this inventory and not onsite are switched off; products
                ' with no link are left alone.
                If Not _ImportedProducts.Contains(Product.ProductID) AndAlso InvProduct IsNot Nothing AndAlso Not InvProduct.IsOnsiteItem Then
                    Product.IsActive = False
                    Product.DBUpdate()
                End If
            Next
        End If

        Results = String.Empty
        Dim TaxImport As New CashlessTaxImport
        ' The tax file name is fixed within the configured folder, and the tax import is skipped
        ' when that file does not exist.
        TaxImport.FileName = IO.Path.Combine(GlobalSettings.UserOptions.CashlessTaxFileFolder, "TaxJurisdictions_ItemTaxRates.txt")

        Dim TaxFile As New IO.FileInfo(TaxImport.FileName)

        If TaxFile.Exists Then
            TaxImport.Import()
        End If

        RaiseEvent ImportComplete()

    End Function


    Public Event ImportComplete()

    Protected Overrides Function ProcessImportLine(ByVal Line As String, LineNumber As Integer) As String
        Dim P As Product
        Dim IL As ProductImportLine
        Dim ItemGroup As ProductGroup
        Dim ProductPrice As ProductPrice
        Dim MaleRestriction As RestrictionLimit
        Dim FemaleRestriction As RestrictionLimit
        Dim InventoryProduct As InventoryProduct

        IL = New ProductImportLine

        If LineNumber > 1 Then

            IL = ParseProductLine(Line)

            P = _Products.Find(ProductList.FindEnum.ByOrderCode, IL.OrderCode)

            If P Is Nothing Then P = _Products.NewProduct

            If P.IsNew = False Then
                InventoryProduct = _InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, P.ProductID)
            End If

            ' AndAlso binds before OrElse, so this admits new products and existing products
            ' linked to this inventory that are not onsite; any other existing product is neither
            ' changed nor recorded as imported.
            If P.IsNew OrElse InventoryProduct IsNot Nothing AndAlso Not InventoryProduct.IsOnsiteItem Then

                P.OrderCode = IL.OrderCode
                P.SalePrice = IL.Price
                P.ShortDescription = IL.Description

                ItemGroup = New libLockdown.ProductGroup
                ' The object made on the previous line is discarded; the group is matched by its
                ' trimmed name and created when no group has that name.
                ItemGroup = _ProductGroups.Find(ProductGroupList.FindEnum.ByGroupName, IL.ProductGroup.Trim)

                If ItemGroup Is Nothing Then
                    ItemGroup = _ProductGroups.NewProductGroup
                    ItemGroup.Name = IL.ProductGroup.Trim
                    ItemGroup.DBNew()

                    P.GroupID = ItemGroup.GroupID
                Else
                    P.GroupID = ItemGroup.GroupID
                End If

                If P.IsNew Then
                    P.DBNew()
                    _ProductCount += 1
                    _ImportedProducts.Add(P.ProductID)

                    Dim TempPricing As New ProductPriceList
                    TempPricing.DBFind(ProductPriceList.DBFindEnum.ByProductID, P.ProductID)

                    ' The loop reuses the outer ProductPrice: after Exit For it holds the onsite
                    ' row, with no match it holds the last row, and with no rows it keeps its
                    ' earlier value; the checks further down handle the last two cases.
                    For Each ProductPrice In TempPricing
                        If ProductPrice.PriceListID = GlobalSettings.OnsiteCustomerDetail.PriceListID Then
                            Exit For
                        End If
                    Next
                Else
                    P.IsActive = True
                    P.DBUpdate()
                    _ProductCount += 1
                    _ImportedProducts.Add(P.ProductID)

                    ' For an existing product this is its row on the onsite price list, or Nothing
                    ' when it has none.
                    ProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, P.ProductID)
                End If

                ' Restriction text is compared exactly: "Male" sets a zero-quantity limit under
                ' the female restriction and removes any male limit, "Female" does the mirror,
                ' "Both" removes both, and any other value leaves the limits unchanged.
                If IL.Restriction = "Male" Then
                    MaleRestriction = New libLockdown.RestrictionLimit
                    ' The variable named MaleRestriction is looked up in the female list; an
                    ' existing limit is written only when its quantity is not already zero.
                    MaleRestriction = _FemaleRestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, P.ProductID)

                    If MaleRestriction Is Nothing Then
                        MaleRestriction = _FemaleRestrictionLimits.NewRestrictionLimit
                        MaleRestriction.QtySingle = 0
                        MaleRestriction.ProductID = P.ProductID
                        MaleRestriction.RestrictionID = GlobalSettings.UserOptions.CashlessFemaleRestriction
                        MaleRestriction.DBNew()
                    Else

                        If MaleRestriction.QtySingle <> 0 Then
                            MaleRestriction.QtySingle = 0
                            MaleRestriction.DBUpdate()
                        End If
                    End If

                    FemaleRestriction = New libLockdown.RestrictionLimit
                    FemaleRestriction = _MaleRestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, P.ProductID)

                    If FemaleRestriction IsNot Nothing Then
                        FemaleRestriction.Delete()
                        FemaleRestriction.DBUpdate()
                    End If
                ElseIf IL.Restriction = "Female" Then
                    FemaleRestriction = New libLockdown.RestrictionLimit
                    FemaleRestriction = _MaleRestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, P.ProductID)

                    If FemaleRestriction Is Nothing Then
                        FemaleRestriction = _MaleRestrictionLimits.NewRestrictionLimit
                        FemaleRestriction.QtySingle = 0
                        FemaleRestriction.ProductID = P.ProductID
                        FemaleRestriction.RestrictionID = GlobalSettings.UserOptions.CashlessMaleRestriction
                        FemaleRestriction.DBNew()
                    Else

                        If FemaleRestriction.QtySingle <> 0 Then
                            FemaleRestriction.QtySingle = 0
                            FemaleRestriction.DBUpdate()
                        End If
                    End If

                    MaleRestriction = New libLockdown.RestrictionLimit
                    MaleRestriction = _FemaleRestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, P.ProductID)

                    If MaleRestriction IsNot Nothing Then
                        MaleRestriction.Delete()
                        MaleRestriction.DBUpdate()
                    End If
                ElseIf IL.Restriction = "Both" Then
                    MaleRestriction = New libLockdown.RestrictionLimit
                    MaleRestriction = _MaleRestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, P.ProductID)
                    If MaleRestriction IsNot Nothing Then
                        MaleRestriction.Delete()
                        MaleRestriction.DBUpdate()
                    End If

                    FemaleRestriction = New libLockdown.RestrictionLimit

                    FemaleRestriction = _FemaleRestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, P.ProductID)

                    If FemaleRestriction IsNot Nothing Then
                        FemaleRestriction.Delete()
                        FemaleRestriction.DBUpdate()
                    End If
                End If

                If ProductPrice IsNot Nothing Then
                    ' The filter narrows _ProductPriceList to this product, so Count becomes the
                    ' number of price lists the product already has a row on.
                    _ProductPriceList.ActivateFilter("ProductID = " & ProductPrice.ProductID)
                End If
                ' Example: with 3 price lists and rows on only 2, Count 2 differs from 3, so the
                ' missing row is created inactive with zero prices and no tax flags.
                If _ProductPriceList.Count <> _PriceListList.Count OrElse ProductPrice Is Nothing Then
                    Dim ProductPriceList As New ProductPriceList
                    ProductPriceList.DBFind(libLockdown.ProductPriceList.DBFindEnum.ByProductID, P.ProductID)
                    Dim PriceLists As New PriceListList
                    PriceLists.DBFind(True, PriceListList.DBFindEnum.All)
                    For Each P1 As PriceList In PriceLists
                        ' ProductPrice is again the loop variable; after the loop it holds the
                        ' matching row or the last row, so the PriceListID test below detects a
                        ' missing match.
                        For Each ProductPrice In ProductPriceList
                            If ProductPrice.PriceListID = P1.PriceListID Then
                                Exit For
                            End If
                        Next

                        If ProductPrice Is Nothing OrElse ProductPrice.PriceListID <> P1.PriceListID Then
                            ProductPrice = ProductPriceList.NewProductPrice
                            ProductPrice.IsActive = False
                            ProductPrice.PriceListID = P1.PriceListID
                            ProductPrice.ProductID = P.ProductID
                            ProductPrice.ResidentPrice = 0
                            ProductPrice.SitePrice = 0
                            ProductPrice.TaxRate = 0
                            ProductPrice.IsTaxable = False
                            ProductPrice.IsTaxable2 = False
                            ProductPrice.IsTaxable3 = False
                            ProductPrice.IsTaxable4 = False
                            ProductPrice.WebTaxable = False
                            ProductPrice.WebTaxable2 = False
                            ProductPrice.WebTaxable3 = False
                            ProductPrice.WebTaxable4 = False
                            ProductPrice.DBNew()
                        End If
                    Next
                    'Kludge: ProductPrice object for the current customer is screwed
                    'up at this point so reload it.
                    _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, GlobalSettings.OnsiteCustomerDetail.PriceListID)
                    ' The reloaded onsite list now includes any row just created; if the product
                    ' still has no onsite row the import stops with an exception.
                    ProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, P.ProductID)
                    If ProductPrice Is Nothing Then
                        Throw New Exception("Did not find pricing entry for product")
                    End If
                End If
                ' The onsite row follows the product's active flag, takes the imported cents as
                ' both resident and site price, and has every tax flag cleared.
                ProductPrice.IsActive = P.IsActive
                ProductPrice.ResidentPrice = IL.Price
                ProductPrice.SitePrice = IL.Price
                ProductPrice.IsTaxable = False
                ProductPrice.IsTaxable2 = False
                ProductPrice.IsTaxable3 = False
                ProductPrice.IsTaxable4 = False
                ProductPrice.WebTaxable = False
                ProductPrice.WebTaxable2 = False
                ProductPrice.WebTaxable3 = False
                ProductPrice.WebTaxable4 = False
                ProductPrice.DBUpdate()
            End If
        End If

    End Function
End Class
