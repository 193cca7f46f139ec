' Test-script step handlers that set up and check product kits, kit parts, price lists and fund
' assignments through the product and pricing data classes, each reading its arguments from a
' token array in which index 0 is never read and arguments start at index 1. Setup steps find a
' record by order code or name, or create it, then fill its fields from the tokens and call DBNew
' or DBUpdate. Verify steps reload the records and compare them field by field. Every handler
' reports its outcome through LogSuccess, and any exception, including a failed string-to-number
' conversion of a token, is caught and logged as a failure with its message. The kit setup step
' reads `_CurrentInventory` and the onsite customer in `Globals.GlobalSettings`, and it reloads
' the site price lists, so an inventory and onsite customer must already exist.
Imports System.ServiceModel.Channels
Imports System.Web
Imports System.Xml.Serialization
Imports log4net
Imports libDebitCards
Imports System.Net.Http
Imports SmartCardInterop
Imports Microsoft.PointOfService

Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography

Partial Public Class UnitTest
    Implements IDisposable

#Region "Code for dealing with the product/customer module."

    ''' <summary>
    ''' Creates or updates a kit product keyed by the order code in token 1. It then links it to the
    ''' current inventory and writes its price and tax rates into the onsite customer's price list.
    ''' Finally it raises the onsite customer's own tax rates to any positive rates given. Tokens: 1
    ''' order code, 2 name, 3 price, 4 tax percent, 5 group code, 6 active, 7 onsite flag, 8–10 tax
    ''' percents 2–4, 11–14 web tax percents 1–4.
    ''' </summary>
    Private Function ParseProductKitStep(ByVal sTokens() As String) As Boolean
        Try

            ' format of the parameters should be the following:
            '1/0/Name/Price/TaxRate/GroupCode/Active/OnSiteItem

            Dim oProducts As New ProductList
            Dim oProduct As Product

            Dim oInventoryProducts As New InventoryProductList

            ' The lookup uses the trimmed order code, while the value stored on the product
            ' further down is the untrimmed token.
            oProducts.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(1).Trim)

            ' If there is no match, a new product is built. If there are several, the first one
            ' returned is updated.
            If oProducts.Count < 1 Then
                oProduct = oProducts.NewProduct()
            Else
                oProduct = oProducts(0)
            End If

            oProduct.OrderCode = sTokens(1)
            oProduct.IsActive = sTokens(6)
            ' Prices are kept in whole hundredths, so a price token of "12.50" is stored as 1250.
            oProduct.SalePrice = sTokens(3) * 100
            oProduct.ShortDescription = sTokens(2)
            ' The tax token is a percentage, so "7.5" gives a TaxRatePercent of 0.075.
            oProduct.TaxRatePercent = sTokens(4) / 100
            oProduct.IsKit = True

            oProduct.AssignGroupCode(sTokens(5))

            ' The product is saved before the inventory lookup so that a new product has a
            ' ProductID to search with.
            If oProduct.IsNew Then
                oProduct.DBNew(Nothing)
            Else
                oProduct.DBUpdate(Nothing)
            End If

            ' Saving the product is expected to have produced a row for it in the current
            ' inventory. If none is found, the step stops here with a failure, after the product
            ' itself has already been saved.
            oInventoryProducts.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _CurrentInventory.EntityID, oProduct.ProductID)

            If oInventoryProducts.Count = 0 Then
                Throw New Exception("Could not find inventory product.")
            End If

            Dim oInventoryProduct As InventoryProduct = oInventoryProducts(0)
            oInventoryProduct.IsOnsiteItem = sTokens(7)
            oInventoryProduct.DBUpdate(Nothing)

            ' load the pricelist.
            Globals.GlobalSettings.LoadSiteProducts()

            ' set up the pricelist.
            Dim oPricelist As ProductPriceList = Globals.GlobalSettings.CustomerSitePrices(Globals.GlobalSettings.OnsiteCustomerDetail.PriceListID)

            ' The price row is looked up in the freshly loaded onsite price list rather than
            ' created. A product that the reload did not place in that list makes the step fail at
            ' this point.
            Dim oProductPrice As ProductPrice = oPricelist.Find(ProductPriceList.FindEnum.ByProductID, oProduct.ProductID)

            If oProductPrice Is Nothing Then
                Throw New Exception("Could not find product price for product.")
            End If
            
            ' The resident price uses the same hundredths scaling as the sale price. The site
            ' price is always forced to 0 for kits set up this way.
            oProductPrice.ResidentPrice = sTokens(3) * 100
            oProductPrice.SitePrice = 0

            ' set up the tax rates.
            If sTokens(4) > 0 Then
                ' if the tax rate is greater than zero, then this item is taxable
                oProductPrice.TaxRate = sTokens(4) / 100 * Product.TaxRateMultiplier

                oProductPrice.IsTaxable = True
            Else
                ' otherwise, there is no tax on this product.
                oProductPrice.TaxRate = 0

                oProductPrice.IsTaxable = False
            End If

            ' Tax rates 2–4 come from tokens 8–10 and are optional. A missing, zero or negative
            ' token clears the rate and its taxable flag rather than keeping the stored value.
            If sTokens.Length > 8 AndAlso sTokens(8) > 0 Then
                ' if the tax rate is greater than zero, then this item is taxable
                oProductPrice.TaxRate2 = sTokens(8) / 100 * Product.TaxRateMultiplier

                oProductPrice.IsTaxable2 = True
            Else
                ' otherwise, there is no tax on this product.
                oProductPrice.TaxRate2 = 0

                oProductPrice.IsTaxable2 = False
            End If

            If sTokens.Length > 9 AndAlso sTokens(9) > 0 Then
                ' if the tax rate is greater than zero, then this item is taxable
                oProductPrice.TaxRate3 = sTokens(9) / 100 * Product.TaxRateMultiplier

                oProductPrice.IsTaxable3 = True
            Else
                ' otherwise, there is no tax on this product.
                oProductPrice.TaxRate3 = 0

                oProductPrice.IsTaxable3 = False
            End If

            If sTokens.Length > 10 AndAlso sTokens(10) > 0 Then
                ' if the tax rate is greater than zero, then this item is taxable
                oProductPrice.TaxRate4 = sTokens(10) / 100 * Product.TaxRateMultiplier

                oProductPrice.IsTaxable4 = True
            Else
                ' otherwise, there is no tax on this product.
                oProductPrice.TaxRate4 = 0

                oProductPrice.IsTaxable4 = False
            End If

            ' The web tax rates must be set after the store rates, because a missing or
            ' non-positive web token (11–14) copies the store rate and flag just assigned above.
            ' For example, with token 4 = "5" and no token 11, the web rate equals the store rate.
            If sTokens.Length > 11 AndAlso sTokens(11) > 0 Then
                oProductPrice.WebTaxRate = sTokens(11) / 100 * Product.TaxRateMultiplier
                oProductPrice.WebTaxable = True
            Else
                oProductPrice.WebTaxRate = oProductPrice.TaxRate
                oProductPrice.WebTaxable = oProductPrice.IsTaxable
            End If

            If sTokens.Length > 12 AndAlso sTokens(12) > 0 Then
                oProductPrice.WebTaxRate2 = sTokens(12) / 100 * Product.TaxRateMultiplier
                oProductPrice.WebTaxable2 = True
            Else
                oProductPrice.WebTaxRate2 = oProductPrice.TaxRate2
                oProductPrice.WebTaxable2 = oProductPrice.IsTaxable2
            End If

            If sTokens.Length > 13 AndAlso sTokens(13) > 0 Then
                oProductPrice.WebTaxRate3 = sTokens(13) / 100 * Product.TaxRateMultiplier
                oProductPrice.WebTaxable3 = True
            Else
                oProductPrice.WebTaxRate3 = oProductPrice.TaxRate3
                oProductPrice.WebTaxable3 = oProductPrice.IsTaxable3
            End If

            If sTokens.Length > 14 AndAlso sTokens(14) > 0 Then
                oProductPrice.WebTaxRate4 = sTokens(14) / 100 * Product.TaxRateMultiplier
                oProductPrice.WebTaxable4 = True
            Else
                oProductPrice.WebTaxRate4 = oProductPrice.TaxRate4
                oProductPrice.WebTaxable4 = oProductPrice.IsTaxable4
            End If

            ' After every setup, the price row is forced active and in stock, whatever it held
            ' before.
            oProductPrice.IsActive = True
            oProductPrice.OutOfStock = False

            oProductPrice.DBUpdate(Nothing)

            ' now, check and set the tax rate for the onsite customer.
            Dim bChanged As Boolean = False

            ' Unlike the price row, the onsite customer's rates only change when the token is
            ' positive. A zero or absent token leaves the customer's existing rate in place.
            If sTokens(4) > 0 Then
                ' Setting a store rate also copies it to the matching web rate. Any web tokens
                ' handled below then overwrite that copy, so this order must be kept.
                Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate = sTokens(4) / 100 * Product.TaxRateMultiplier
                Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate

                bChanged = True
            End If

            If sTokens.Length > 8 Then
                If sTokens(8) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate2 = sTokens(8) / 100 * Product.TaxRateMultiplier
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate2 = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate2

                    bChanged = True
                End If
            End If

            If sTokens.Length > 9 Then
                If sTokens(9) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate3 = sTokens(9) / 100 * Product.TaxRateMultiplier
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate3 = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate3

                    bChanged = True
                End If
            End If

            If sTokens.Length > 10 Then
                If sTokens(10) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate4 = sTokens(10) / 100 * Product.TaxRateMultiplier
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate4 = Globals.GlobalSettings.OnsiteCustomerDetail.TaxRate4

                    bChanged = True
                End If
            End If

            ' Web tokens 11–14 override only the customer's web rates and leave the store rates
            ' set above untouched.
            If sTokens.Length > 11 Then
                If sTokens(11) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate = sTokens(11) / 100 * Product.TaxRateMultiplier

                    bChanged = True
                End If
            End If

            If sTokens.Length > 12 Then
                If sTokens(12) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate2 = sTokens(12) / 100 * Product.TaxRateMultiplier

                    bChanged = True
                End If
            End If

            If sTokens.Length > 13 Then
                If sTokens(13) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate3 = sTokens(13) / 100 * Product.TaxRateMultiplier

                    bChanged = True
                End If
            End If

            If sTokens.Length > 14 Then
                If sTokens(14) > 0 Then
                    Globals.GlobalSettings.OnsiteCustomerDetail.WebTaxRate4 = sTokens(14) / 100 * Product.TaxRateMultiplier

                    bChanged = True
                End If
            End If

            ' The customer record is written only when at least one positive rate was applied, to
            ' avoid an update with nothing changed.
            If bChanged Then
                Globals.GlobalSettings.OnsiteCustomerDetail.DBUpdate(Nothing)
            End If

            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Checks a kit product against expected values and logs a single result. The token layout
    ''' differs from the setup step: 1 order code, 2 name, 3 price, 4 tax percent, 5 active, 6 qty
    ''' on hand, 7 max possible kits, 8 qty out of stock, 9 qty available, 10 qty backordered, 11
    ''' onsite flag.
    ''' </summary>
    Private Function ParseProductKitVerifyStep(ByVal sTokens() As String) As Boolean
        Try

            ' format of the parameters should be the following:
            ' /1/0/Name/Price/TaxRatePercent/GroupCode/Active/


            Dim oProducts As New ProductList
            Dim oProduct As Product

            Dim oInventoryProducts As New InventoryProductList

            oProducts.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(1).Trim)

            ' Exit Try leaves the block after logging, so a missing product produces exactly one
            ' failure entry.
            If oProducts.Count < 1 Then
                LogSuccess(False, "Can't find product.")
                Exit Try
            Else
                oProduct = oProducts(0)
            End If


            oInventoryProducts.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _CurrentInventory.EntityID, oProduct.ProductID)

            If oInventoryProducts.Count = 0 Then
                Throw New Exception("Can't find the inventory product.")
            Else
                Dim oInventoryProduct As InventoryProduct = oInventoryProducts(0)

                ' The checks run in order, and only the first mismatch is logged. Later fields are
                ' not examined once one differs.
                If Not oProduct.ShortDescription = sTokens(2) Then
                    LogSuccess(False, "ShortDescription: " & oProduct.ShortDescription & " NOT " & sTokens(2))

                ElseIf Not oProduct.SalePrice = CLng(sTokens(3) * 100) Then
                    ' The expected price is scaled and rounded with CLng before comparing, so
                    ' "12.50" is compared against 1250.
                    LogSuccess(False, "SalePrice: " & MoneyFormat(oProduct.SalePrice) & " NOT " & sTokens(3))

                ElseIf Not oProduct.TaxRatePercent = sTokens(4) / 100 Then
                    LogSuccess(False, "TaxRatePercent: " & oProduct.TaxRatePercent * 100 & " NOT " & sTokens(4))

                ElseIf Not oProduct.IsActive = CBool(sTokens(5)) Then
                    LogSuccess(False, "IsActive: " & oProduct.IsActive & " NOT " & sTokens(5))

                ElseIf Not oProduct.GetQtyOnHand(Nothing, Globals.GlobalSettings.InventoryLocations, Now(), True) = CInt(sTokens(6)) Then
                    ' The quantity is recomputed for the message using a fresh Now(), so the value
                    ' shown can come from a second call made at a later time than the one that was
                    ' compared.
                    LogSuccess(False, "QtyOnHand: " & oProduct.GetQtyOnHand(Nothing, Globals.GlobalSettings.InventoryLocations, Now(), True) & " NOT " & sTokens(6))

                ElseIf Not oProduct.GetMaxPossibleKits(Nothing, _CurrentInventory, Now(), True) = CInt(sTokens(7)) Then
                    LogSuccess(False, "MaxKitsPossible: " & oProduct.GetMaxPossibleKits(Nothing, _CurrentInventory, Now(), True) & " NOT " & sTokens(7))

                ElseIf Not oInventoryProduct.QtyOutofStock = CInt(sTokens(8)) Then
                    LogSuccess(False, "QtyOutofStock: " & oInventoryProduct.QtyOutofStock & " NOT " & sTokens(8))

                ElseIf Not oProduct.GetQtyAvailable(Nothing, Globals.GlobalSettings.InventoryLocations, Now(), True) = CInt(sTokens(9)) Then
                    LogSuccess(False, "QtyAvailable: " & oProduct.GetQtyAvailable(Nothing, Globals.GlobalSettings.InventoryLocations, Now(), True) & " NOT " & sTokens(9))

                ElseIf Not oProduct.GetQtyBackordered(Nothing, _CurrentInventory, Now(), True) = CInt(sTokens(10)) Then
                    LogSuccess(False, "QtyBackordered: " & oProduct.GetQtyBackordered(Nothing, _CurrentInventory, Now(), True) & " NOT " & sTokens(10))

                ElseIf Not oInventoryProduct.IsOnsiteItem = CBool(sTokens(11)) Then
                    LogSuccess(False, "IsOnsiteItem: " & oInventoryProduct.IsOnsiteItem & " NOT " & sTokens(11))

                Else
                    LogSuccess(True, "")
                End If

            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds or updates the quantity of one part inside a kit. Token 1 is the part's order code,
    ''' token 2 is the kit's order code, and token 3 is the quantity.
    ''' </summary>
    Private Function ParseProductKitPartStep(ByVal sTokens() As String) As Boolean
        Try
            ' parse the product kit part.
            Dim oKitProductsList As New KitProductsList
            Dim oKitProduct As KitProducts
            Dim oProducts As New ProductList

            ' Loads every product once, so that both order codes can be resolved in memory. An
            ' unknown code leaves a reference of Nothing, and reading its ProductID then throws,
            ' which is caught and logged as a failure.
            oProducts.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)

            Dim oProduct As Product = oProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(1).Trim)
            Dim oKitProductProduct As Product = oProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(2).Trim)

            ' Only the existing parts of this kit are loaded, so the search below is limited to
            ' this kit's rows.
            oKitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, oKitProductProduct.ProductID)

            ' This object only carries the kit and part IDs as the search key for Find by kit and
            ' part. It is replaced by the found row, or by Nothing.
            oKitProduct = oKitProductsList.NewKitProducts
            oKitProduct.KitProductID = oKitProductProduct.ProductID
            oKitProduct.PartProductID = oProduct.ProductID
            oKitProduct = oKitProductsList.Find(KitProductsList.FindEnum.ByKitAndPartID, oKitProduct)

            ' No existing link for this kit and part, so a fresh row is built to be inserted.
            If oKitProduct Is Nothing Then
                oKitProduct = oKitProductsList.NewKitProducts
                oKitProduct.KitProductID = oKitProductProduct.ProductID
                oKitProduct.PartProductID = oProduct.ProductID
            End If

            oKitProduct.Qty = CInt(sTokens(3))

            ' A kit and part pair that is already linked is updated in place rather than
            ' duplicated.
            If oKitProduct.IsNew Then
                oKitProduct.DBNew(Nothing)
            Else
                oKitProduct.DBUpdate(Nothing)
            End If

            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Checks that the kit in token 2 contains the part in token 1 with the quantity in token 3,
    ''' resolving products and kit parts the same way as the kit part setup step.
    ''' </summary>
    Private Function ParseProductKitPartVerifyStep(ByVal sTokens() As String) As Boolean
        Try
            ' parse the product kit part.
            Dim oKitProductsList As New KitProductsList
            Dim oKitProduct As KitProducts
            Dim oProducts As New ProductList

            oProducts.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)

            Dim oProduct As Product = oProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(1).Trim)
            Dim oKitProductProduct As Product = oProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(2).Trim)

            oKitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, oKitProductProduct.ProductID)

            ' A plain KitProducts is built here as the search key, rather than one taken from the
            ' list as the setup step does.
            oKitProduct = New KitProducts
            oKitProduct.KitProductID = oKitProductProduct.ProductID
            oKitProduct.PartProductID = oProduct.ProductID
            oKitProduct = oKitProductsList.Find(KitProductsList.FindEnum.ByKitAndPartID, oKitProduct)

            ' A missing link and a wrong quantity are reported with different messages.
            If oKitProduct Is Nothing Then
                LogSuccess(False, "Can't find kit product")
            ElseIf Not oKitProduct.Qty = CInt(sTokens(3)) Then
                LogSuccess(False, "Qty: " & oKitProduct.Qty & " NOT " & sTokens(3))
            Else
                LogSuccess(True, "")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Assigns the financial entity named by token 1 to the Over/Short option. The fund steps below
    ''' follow the same pattern, each writing the entity's ID into a different UserOptions entry
    ''' under the "" key.
    ''' </summary>
    Private Function ParseOverShortStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oFinancialEntity As FinancialEntity

            oFinancialEntity = FindEntity(sTokens(1), False)

            If oFinancialEntity IsNot Nothing Then
                ' The entity is looked up with FindEntity passing False, and the ID is stored
                ' under the "" key of the option.
                Globals.GlobalSettings.UserOptions.OverShortEntityID("") = oFinancialEntity.EntityID
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Can't find entity to assign Over/Short duties.")
            End If


        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Sets the Pre-Booking fund option from token 1, the same way as the Over/Short step.
    ''' </summary>
    Private Function ParsePreBookingFundStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oFinancialEntity As FinancialEntity

            oFinancialEntity = FindEntity(sTokens(1), False)

            If oFinancialEntity IsNot Nothing Then
                Globals.GlobalSettings.UserOptions.PreBookingFundID("") = oFinancialEntity.EntityID
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Can't find entity to assign Pre-Booking duties.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Sets the General Fund option from token 1.
    ''' </summary>
    Private Function ParseGeneralFundStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oFinancialEntity As FinancialEntity

            oFinancialEntity = FindEntity(sTokens(1), False)

            If oFinancialEntity IsNot Nothing Then
                Globals.GlobalSettings.UserOptions.GeneralFundID("") = oFinancialEntity.EntityID
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Can't find entity to assign General Fund duties.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Sets the Resident Worker Fund option from token 1.
    ''' </summary>
    Private Function ParseResidentWorkerFundStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oFinancialEntity As FinancialEntity

            oFinancialEntity = FindEntity(sTokens(1), False)

            If oFinancialEntity IsNot Nothing Then
                Globals.GlobalSettings.UserOptions.ResidentWorkerFundID("") = oFinancialEntity.EntityID
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Can't find entity to assign Resident Worker Fund duties.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Sets the Craft Sales fund option from token 1.
    ''' </summary>
    Private Function ParseCraftSalesFundStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oFinancialEntity As FinancialEntity

            oFinancialEntity = FindEntity(sTokens(1), False)

            If oFinancialEntity IsNot Nothing Then
                Globals.GlobalSettings.UserOptions.CraftSalesFundID("") = oFinancialEntity.EntityID
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Can't find entity to assign Craft Sales duties.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Inserts a price list named by token 1. The code does not search for an existing list first,
    ''' so every run calls DBNew.
    ''' </summary>
    Private Function ParsePriceListStep(ByVal sTokens() As String) As Boolean
        Try

            Dim oPriceLists As New PriceListList

            Dim oPriceList As PriceList = oPriceLists.NewPriceList
            oPriceList.Name = sTokens(1)
            ' The markup method is optional. Without token 2, the value from NewPriceList is kept.
            If sTokens.Length > 2 Then
                oPriceList.MarkupMethod = CInt(sTokens(2))
            End If
            oPriceList.DBNew(Nothing)

            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Creates or updates one product's row in the price list named by token 1, for the product
    ''' whose order code is token 2. Tokens 3 onward fill prices, tax percents, flags and optional
    ''' extras by position.
    ''' </summary>
    Private Function ParsePriceListItemStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oPriceLists As New PriceListList
            Dim oPriceList As PriceList
            Dim oProductPriceList As New ProductPriceList
            Dim oProductPrice As ProductPrice

            Dim oProductList As New ProductList

            ' If several lists share the name, the first one returned is used.
            oPriceLists.DBFind(PriceListList.DBFindEnum.ByName, sTokens(1))

            If oPriceLists.Count > 0 Then
                oPriceList = oPriceLists(0)
            Else
                LogSuccess(False, "Cannot find pricelist.")
                Exit Try
            End If

            ' The existing rows of this price list are loaded first, so that an override already
            ' present is updated instead of added again.
            oProductPriceList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, oPriceList.PriceListID)

            oProductList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(2))

            If oProductList.Count > 0 Then
                Dim oProduct As Product = oProductList(0)

                oProductPrice = oProductPriceList.Find(ProductPriceList.FindEnum.ByProductID, oProduct.ProductID)
                If oProductPrice Is Nothing Then
                    'no override, add it
                    oProductPrice = oProductPriceList.NewProductPrice
                End If

                oProductPrice.PriceListID = oPriceList.PriceListID
                oProductPrice.ProductID = oProduct.ProductID
                ' Tokens 3, 4, 7, 13 and 15 are money values scaled to hundredths. Tax tokens 5
                ' and 8–10 are percentages divided by 100, so "8" becomes 0.08.
                oProductPrice.ResidentPrice = sTokens(3) * 100
                oProductPrice.SitePrice = sTokens(4) * 100
                oProductPrice.TaxRatePercent = sTokens(5) / 100
                oProductPrice.IsIndigent = sTokens(6)
                If sTokens.Length > 7 Then oProductPrice.ExemptAmount = sTokens(7) * 100

                If sTokens.Length > 8 Then oProductPrice.TaxRate2Percent = sTokens(8) / 100
                If sTokens.Length > 9 Then oProductPrice.TaxRate3Percent = sTokens(9) / 100
                If sTokens.Length > 10 Then oProductPrice.TaxRate4Percent = sTokens(10) / 100

                If sTokens.Length > 11 Then oProductPrice.IsActive = sTokens(11)
                If sTokens.Length > 12 Then oProductPrice.IsActiveWeb = sTokens(12)
                If sTokens.Length > 13 Then oProductPrice.WebPrice = sTokens(13) * 100
                If sTokens.Length > 14 Then oProductPrice.IsActiveVend = sTokens(14)
                If sTokens.Length > 15 Then oProductPrice.VendPrice = sTokens(15) * 100
                ' Tokens 16–19 are stored multiplied by 100. When one is absent, the web rate
                ' copies the matching store TaxRate value.
                If sTokens.Length > 16 Then oProductPrice.WebTaxRate = sTokens(16) * 100 Else oProductPrice.WebTaxRate = oProductPrice.TaxRate
                If sTokens.Length > 17 Then oProductPrice.WebTaxRate2 = sTokens(17) * 100 Else oProductPrice.WebTaxRate2 = oProductPrice.TaxRate2
                If sTokens.Length > 18 Then oProductPrice.WebTaxRate3 = sTokens(18) * 100 Else oProductPrice.WebTaxRate3 = oProductPrice.TaxRate3
                If sTokens.Length > 19 Then oProductPrice.WebTaxRate4 = sTokens(19) * 100 Else oProductPrice.WebTaxRate4 = oProductPrice.TaxRate4

                ' Without token 20, the tax-exempt amount falls back to the exempt amount taken
                ' from token 7, or to its existing value.
                If sTokens.Length > 20 Then oProductPrice.TaxExemptAmount = sTokens(20) * 100 Else oProductPrice.TaxExemptAmount = oProductPrice.ExemptAmount

                ' Tokens 21–29 are applied only when positive, so passing 0 as a placeholder keeps
                ' whatever the row already holds.
                If sTokens.Length > 21 Then
                    If sTokens(21) > 0 Then
                        oProductPrice.OutOfStock = sTokens(21)
                    End If
                End If
                ' Token 15 was already applied above. This repeat only reassigns it when the token
                ' is positive.
                If sTokens.Length > 15 Then
                    If sTokens(15) > 0 Then
                        oProductPrice.VendPrice = sTokens(15) * 100
                    End If
                End If
                If sTokens.Length > 22 Then
                    If sTokens(22) > 0 Then
                        oProductPrice.MarkupPercent = sTokens(22)
                    End If
                End If
                If sTokens.Length > 23 Then
                    If sTokens(23) > 0 Then
                        oProductPrice.WebMarkupPercent = sTokens(23)
                    End If
                End If
                If sTokens.Length > 24 Then
                    If sTokens(24) > 0 Then
                        oProductPrice.VendMarkupPercent = sTokens(24)
                    End If
                End If

                If sTokens.Length > 25 Then
                    If sTokens(25) > 0 Then
                        oProductPrice.CommissionableAmount = sTokens(25)
                    End If
                End If
                If sTokens.Length > 26 Then
                    If sTokens(26) > 0 Then
                        oProductPrice.IsAutoPrice = sTokens(26)
                    End If
                End If

                If sTokens.Length > 27 Then
                    If sTokens(27) > 0 Then
                        oProductPrice.PickList = sTokens(27)
                    End If
                End If
                If sTokens.Length > 28 Then
                    If sTokens(28) > 0 Then
                        oProductPrice.Mass = sTokens(28)
                    End If
                End If
                If sTokens.Length > 29 Then
                    If sTokens(29) > 0 Then
                        oProductPrice.Volume = sTokens(29)
                    End If
                End If

                ' The taxable flags are derived last, from the final percent values, so any
                ' nonzero rate, including a negative one, marks the row taxable.
                oProductPrice.IsTaxable = oProductPrice.TaxRatePercent <> 0
                oProductPrice.IsTaxable2 = oProductPrice.TaxRate2Percent <> 0
                oProductPrice.IsTaxable3 = oProductPrice.TaxRate3Percent <> 0
                oProductPrice.IsTaxable4 = oProductPrice.TaxRate4Percent <> 0
                oProductPrice.WebTaxable = oProductPrice.WebTaxRatePercent <> 0
                oProductPrice.WebTaxable2 = oProductPrice.WebTaxRate2Percent <> 0
                oProductPrice.WebTaxable3 = oProductPrice.WebTaxRate3Percent <> 0
                oProductPrice.WebTaxable4 = oProductPrice.WebTaxRate4Percent <> 0

                ' Rows created by NewProductPrice are inserted, and rows found in the list are
                ' updated.
                If oProductPrice.IsNew Then
                    oProductPrice.DBNew(Nothing)
                Else
                    oProductPrice.DBUpdate(Nothing)
                End If

                LogSuccess(True, "")
            Else
                LogSuccess(False, "Cannot find product.")
                Exit Try
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function
#End Region

End Class
