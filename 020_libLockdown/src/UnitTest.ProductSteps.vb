' Drives product test steps from tokenised script lines, by creating or updating a product and
' checking one against expected values. ParseProductStep saves the product by order code and sets
' the onsite flag on its inventory product for _CurrentInventory. It then writes prices and tax
' rates into the onsite customer's price list entry and tax rates into the onsite customer record.
' ParseProductVerifyStep looks up the same product and compares stored fields and computed
' quantities, stopping at the first mismatch. Both report through LogSuccess, and both need
' _CurrentInventory set and the inventory product already present.
Imports clDatabase
Imports libLockdown.Data
Imports libLockdown.modMisc
Imports libLockdown.[Enum]
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web

Partial Public Class UnitTest
    Implements IDisposable

    ' Run through a test file and execute commands
    ' verifies postings have all been done correctly
    ' $ productstepverify <ordercode>,<shortdesc>,<saleprice>,<vendprice>,<tax>,<active>,<qtyonhand>,<qtyonorder>,<qtyoutofstock>,<qtyaavailable>,<qtyreorder>,<qtybackordered>,<averagecost><is onsite item>
    '   If one of the above is not verified then it will error out with the component that didn't pass

    Private Function ParseProductStep(ByVal sTokens() As String) As Boolean
        ' Any exception, including a failed CInt/CDbl/CBool on a malformed token, is caught below
        ' and logged as a failure with its message, so nothing escapes to the script runner.
        Try
            Dim oProductList As ProductList = New ProductList
            Dim o As Product
            Dim iplist As InventoryProductList = New InventoryProductList

            ' determine if Item Exists
            oProductList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(1).Trim())
            ' When several products share the order code, only the first one returned is updated.
            If oProductList.Count >= 1 Then
                o = oProductList.Item(0)
            Else
                ' not exist so create it
                o = oProductList.NewProduct()
            End If
            ' OrderCode is reassigned from token 1 even for a found product, so a non-numeric
            ' order code throws here and is logged as a failure.
            o.OrderCode = CInt(sTokens(1))
            o.IsActive = CBool(sTokens(7))
            ' Money tokens are currency units and are stored as integer cents: "12.50" gives 12.5
            ' * 100 = 1250; CInt rounds any fractional cent to the nearest whole number.
            o.SalePrice = CInt(CDbl(sTokens(3)) * 100)
            o.VendorPrice = CInt(CDbl(sTokens(4)) * 100)
            o.ShortDescription = sTokens(2)
            ' The product keeps the rate as a plain fraction: "7.5" becomes 0.075, the same
            ' expression the verify step compares against.
            o.TaxRatePercent = CDbl(sTokens(5)) / 100
            o.AssignGroupCode(sTokens(6))
            ' Tokens 12 and 13 are optional; on a shorter line a found product keeps its existing
            ' alternate export settings.
            If sTokens.Length > 12 Then
                o.OnsiteAltExportCodeEnabled = CBool(sTokens(12))
            End If
            If sTokens.Length > 13 Then
                o.OnSiteAltExportCode = CInt(sTokens(13))
            End If
            ' IsNew picks insert versus update; the save runs before the inventory product lookup,
            ' which searches by o.ProductID.
            If o.IsNew = True Then
                o.DBNew(Nothing)
            Else
                o.DBUpdate(Nothing)
            End If

            ' now assigned IsOnsiteitem to inventory product
            iplist.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _CurrentInventory.EntityID, o.ProductID)
            ' This step never creates the inventory product; it must already exist for
            ' _CurrentInventory, otherwise the step is logged as failed.
            If iplist.Count = 0 Then Throw New Exception("Could not find inventory product.")
            Dim ip As InventoryProduct = iplist.Item(0)
            ' Here token 8 is the onsite flag, while the verify step reads the onsite flag from
            ' token 14.
            ip.IsOnsiteItem = CBool(sTokens(8))
            ip.DBUpdate(Nothing)

            ' now we have to update the product's price list for Residents and Sites and Tax Rate assignment on the onsite customer
            GlobalSettings.LoadSiteProducts()
            ' Both loads run before CustomerSitePrices is read; the next line indexes it by the
            ' onsite customer's PriceListID.
            GlobalSettings.LoadCustomerSites()
            Dim prl1 As ProductPriceList = GlobalSettings.CustomerSitePrices.Item(GlobalSettings.OnsiteCustomerDetail.PriceListID)
            ' Nothing means the onsite price list has no entry for this product, which is treated
            ' as a step failure.
            Dim pp1 As ProductPrice = prl1.Find(ProductPriceList.FindEnum.ByProductID, o.ProductID)
            If pp1 Is Nothing Then
                Throw New Exception("Could not find product price for product.")
            Else
                ' Resident price mirrors the product's sale price and site price mirrors its
                ' vendor price, both in cents.
                pp1.ResidentPrice = CInt(CDbl(sTokens(3)) * 100)
                pp1.SitePrice = CInt(CDbl(sTokens(4)) * 100)

                ' tax rates
                If CDbl(sTokens(5)) > 0 Then
                    ' Price list rates get the /100 and are also scaled by
                    ' Product.TaxRateMultiplier, unlike Product.TaxRatePercent; a zero rate clears
                    ' both the rate and the taxable flag.
                    pp1.TaxRate = CDbl(sTokens(5)) / 100 * Product.TaxRateMultiplier
                    pp1.IsTaxable = True
                Else
                    pp1.TaxRate = 0
                    pp1.IsTaxable = False
                End If

                ' Tokens 9 to 11 are optional second to fourth rates; AndAlso skips CDbl when the
                ' token is absent, and absent or zero leaves that tax off.
                If sTokens.Length > 9 AndAlso CDbl(sTokens(9)) > 0 Then
                    pp1.TaxRate2 = CDbl(sTokens(9)) / 100 * Product.TaxRateMultiplier
                    pp1.IsTaxable2 = True
                Else
                    pp1.TaxRate2 = 0
                    pp1.IsTaxable2 = False
                End If

                If sTokens.Length > 10 AndAlso CDbl(sTokens(10)) > 0 Then
                    pp1.TaxRate3 = CDbl(sTokens(10)) / 100 * Product.TaxRateMultiplier
                    pp1.IsTaxable3 = True
                Else
                    pp1.TaxRate3 = 0
                    pp1.IsTaxable3 = False
                End If

                If sTokens.Length > 11 AndAlso CDbl(sTokens(11)) > 0 Then
                    pp1.TaxRate4 = CDbl(sTokens(11)) / 100 * Product.TaxRateMultiplier
                    pp1.IsTaxable4 = True
                Else
                    pp1.TaxRate4 = 0
                    pp1.IsTaxable4 = False
                End If

                ' web tax rates
                If sTokens.Length > 14 AndAlso CDbl(sTokens(14)) > 0 Then
                    ' Tokens 14 to 17 set the web rates; when absent or zero, the web rate and
                    ' flag copy the matching store rate set above, so web tax follows store tax
                    ' unless overridden.
                    pp1.WebTaxRate = CDbl(sTokens(14)) / 100 * Product.TaxRateMultiplier
                    pp1.WebTaxable = True
                Else
                    pp1.WebTaxRate = pp1.TaxRate
                    pp1.WebTaxable = pp1.IsTaxable
                End If

                If sTokens.Length > 15 AndAlso CDbl(sTokens(15)) > 0 Then
                    pp1.WebTaxRate2 = CDbl(sTokens(15)) / 100 * Product.TaxRateMultiplier
                    pp1.WebTaxable2 = True
                Else
                    pp1.WebTaxRate2 = pp1.TaxRate2
                    pp1.WebTaxable2 = pp1.IsTaxable2
                End If

                If sTokens.Length > 16 AndAlso CDbl(sTokens(16)) > 0 Then
                    pp1.WebTaxRate3 = CDbl(sTokens(16)) / 100 * Product.TaxRateMultiplier
                    pp1.WebTaxable3 = True
                Else
                    pp1.WebTaxRate3 = pp1.TaxRate3
                    pp1.WebTaxable3 = pp1.IsTaxable3
                End If

                If sTokens.Length > 17 AndAlso CDbl(sTokens(17)) > 0 Then
                    pp1.WebTaxRate4 = CDbl(sTokens(17)) / 100 * Product.TaxRateMultiplier
                    pp1.WebTaxable4 = True
                Else
                    pp1.WebTaxRate4 = pp1.TaxRate4
                    pp1.WebTaxable4 = pp1.IsTaxable4
                End If

                ' Tokens 18 to 32 are applied only when present and greater than zero, so zero or
                ' missing values leave the stored field unchanged, unlike the tax rates, which are
                ' reset. Prices 18 and 19 become cents, while 25 to 27 are taken as integers
                ' without scaling.
                If sTokens.Length > 18 AndAlso CDbl(sTokens(18)) > 0 Then
                    pp1.WebPrice = CInt(CDbl(sTokens(18)) * 100)
                End If
                If sTokens.Length > 19 AndAlso CDbl(sTokens(19)) > 0 Then
                    pp1.VendPrice = CInt(CDbl(sTokens(19)) * 100)
                End If
                If sTokens.Length > 20 AndAlso CDbl(sTokens(20)) > 0 Then
                    pp1.IsActiveWeb = CBool(sTokens(20))
                End If
                If sTokens.Length > 21 AndAlso CDbl(sTokens(21)) > 0 Then
                    pp1.IsActiveVend = CBool(sTokens(21))
                End If
                If sTokens.Length > 22 AndAlso CDbl(sTokens(22)) > 0 Then
                    pp1.MarkupPercent = CDbl(sTokens(22))
                End If
                If sTokens.Length > 23 AndAlso CDbl(sTokens(23)) > 0 Then
                    pp1.WebMarkupPercent = CDbl(sTokens(23))
                End If
                If sTokens.Length > 24 AndAlso CDbl(sTokens(24)) > 0 Then
                    pp1.VendMarkupPercent = CDbl(sTokens(24))
                End If
                If sTokens.Length > 25 AndAlso CDbl(sTokens(25)) > 0 Then
                    pp1.ExemptAmount = CInt(sTokens(25))
                End If
                If sTokens.Length > 26 AndAlso CDbl(sTokens(26)) > 0 Then
                    pp1.TaxExemptAmount = CInt(sTokens(26))
                End If
                If sTokens.Length > 27 AndAlso CDbl(sTokens(27)) > 0 Then
                    pp1.CommissionableAmount = CInt(sTokens(27))
                End If
                If sTokens.Length > 27 AndAlso CDbl(sTokens(27)) > 0 Then
                    pp1.CommissionableAmount = CInt(sTokens(27))
                End If
                If sTokens.Length > 28 AndAlso CDbl(sTokens(28)) > 0 Then
                    pp1.IsAutoPrice = CBool(sTokens(28))
                End If
                If sTokens.Length > 29 AndAlso CDbl(sTokens(29)) > 0 Then
                    pp1.IsIndigent = CBool(sTokens(29))
                End If
                If sTokens.Length > 30 AndAlso CDbl(sTokens(30)) > 0 Then
                    pp1.PickList = CInt(sTokens(30))
                End If
                If sTokens.Length > 31 AndAlso CDbl(sTokens(31)) > 0 Then
                    pp1.Mass = CInt(sTokens(31))
                End If
                If sTokens.Length > 32 AndAlso CDbl(sTokens(32)) > 0 Then
                    pp1.Volume = CInt(sTokens(32))
                End If

                ' Active and in-stock are forced on every run, whatever the tokens say, before the
                ' single save of the price entry.
                pp1.IsActive = True
                pp1.OutOfStock = False

                ' this update the record
                pp1.DBUpdate(Nothing)
            End If

            ' now on the tax rates
            Dim bTaxUpdate As Boolean = False
            ' Only positive rates are written to the onsite customer; a zero or missing token
            ' leaves that customer's existing rate as is, unlike the price list entry above.
            If CDbl(sTokens(5)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.TaxRate = CDbl(sTokens(5)) / 100 * Product.TaxRateMultiplier
                ' Each web rate starts as a copy of its store rate; the checks on tokens 14 to 17
                ' below run later and may replace it, so this order matters.
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate = GlobalSettings.OnsiteCustomerDetail.TaxRate
                bTaxUpdate = True
            End If
            If sTokens.Length > 9 AndAlso CDbl(sTokens(9)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.TaxRate2 = CDbl(sTokens(9)) / 100 * Product.TaxRateMultiplier
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate2 = GlobalSettings.OnsiteCustomerDetail.TaxRate2
                bTaxUpdate = True
            End If
            If sTokens.Length > 10 AndAlso CDbl(sTokens(10)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.TaxRate3 = CDbl(sTokens(10)) / 100 * Product.TaxRateMultiplier
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate3 = GlobalSettings.OnsiteCustomerDetail.TaxRate3
                bTaxUpdate = True
            End If
            If sTokens.Length > 11 AndAlso CDbl(sTokens(11)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.TaxRate4 = CDbl(sTokens(11)) / 100 * Product.TaxRateMultiplier
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate4 = GlobalSettings.OnsiteCustomerDetail.TaxRate4
                bTaxUpdate = True
            End If
            If sTokens.Length > 14 AndAlso CDbl(sTokens(14)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate = CDbl(sTokens(14)) / 100 * Product.TaxRateMultiplier
                bTaxUpdate = True
            End If
            If sTokens.Length > 15 AndAlso CDbl(sTokens(15)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate2 = CDbl(sTokens(15)) / 100 * Product.TaxRateMultiplier
                bTaxUpdate = True
            End If
            If sTokens.Length > 16 AndAlso CDbl(sTokens(16)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate3 = CDbl(sTokens(16)) / 100 * Product.TaxRateMultiplier
                bTaxUpdate = True
            End If
            If sTokens.Length > 17 AndAlso CDbl(sTokens(17)) > 0 Then
                GlobalSettings.OnsiteCustomerDetail.WebTaxRate4 = CDbl(sTokens(17)) / 100 * Product.TaxRateMultiplier
                bTaxUpdate = True
            End If
            ' The onsite customer is saved only if at least one rate was written.
            If bTaxUpdate = True Then
                GlobalSettings.OnsiteCustomerDetail.DBUpdate(Nothing)
            End If
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Checks one product against expected token values: 2 description, 3 and 4 prices, 5 tax
    ''' percent, 6 active, 7 to 12 quantities, 13 average cost, 14 onsite flag.
    ''' </summary>
    Private Function ParseProductVerifyStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oProductList As ProductList = New ProductList
            Dim o As Product
            Dim iplist As InventoryProductList = New InventoryProductList

            ' determine if Item Exists
            oProductList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(1).Trim())
            ' A missing product is logged as a failure directly rather than thrown.
            If oProductList.Count < 1 Then
                LogSuccess(False, "Can't find product.")
            Else
                o = oProductList.Item(0)
                iplist.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _CurrentInventory.EntityID, o.ProductID)
                ' A missing inventory product throws; the Catch below turns it into a logged
                ' failure.
                If iplist.Count = 0 Then Throw New Exception("Can't find the inventory product.")
                ' Checks run in a fixed order, and the first mismatch logs "actual NOT expected"
                ' and exits, so later fields go unchecked on that run.
                Dim ip As InventoryProduct = iplist.Item(0)
                ' now verify
                If o.ShortDescription <> sTokens(2) Then
                    LogSuccess(False, "ShortDescription: " & o.ShortDescription & " NOT " & sTokens(2))
                    Exit Function
                End If
                ' Expected prices go through the same cents conversion as ParseProductStep, so
                ' "12.50" must match a stored 1250.
                If o.SalePrice <> CInt(CDbl(sTokens(3)) * 100) Then
                    LogSuccess(False, "SalePrice: " & MoneyFormat(o.SalePrice) & " NOT " & sTokens(3))
                    Exit Function
                End If
                If o.VendorPrice <> CInt(CDbl(sTokens(4)) * 100) Then
                    LogSuccess(False, "VendorPrice: " & MoneyFormat(o.VendorPrice) & " NOT " & sTokens(4))
                    Exit Function
                End If
                ' An exact floating comparison works when the product was set by ParseProductStep,
                ' since both sides come from the same CDbl(token) / 100 expression.
                If o.TaxRatePercent <> CDbl(sTokens(5)) / 100 Then
                    LogSuccess(False, "TaxRatePercent: " & (o.TaxRatePercent * 100) & " NOT " & sTokens(5))
                    Exit Function
                End If
                ' Active is token 6 in this layout, whereas ParseProductStep reads it from token
                ' 7.
                If o.IsActive <> CBool(sTokens(6)) Then
                    LogSuccess(False, "IsActive: " & o.IsActive & " NOT " & sTokens(6))
                    Exit Function
                End If
                ' Quantities are computed for _CurrentInventory as of Now; each is computed again
                ' for the failure message.
                If o.GetQtyOnHand(Nothing, _CurrentInventory, Now, True) <> CInt(sTokens(7)) Then
                    LogSuccess(False, "QtyOnHand: " & o.GetQtyOnHand(Nothing, _CurrentInventory, Now, True) & " NOT " & sTokens(7))
                    Exit Function
                End If
                If o.GetQtyOnOrder(Nothing, _CurrentInventory, Now, True) <> CInt(sTokens(8)) Then
                    LogSuccess(False, "QtyOnOrder: " & o.GetQtyOnOrder(Nothing, _CurrentInventory, Now, True) & " NOT " & sTokens(8))
                    Exit Function
                End If
                ' Out-of-stock and reorder quantities are read from the stored inventory product
                ' record rather than computed.
                If ip.QtyOutofStock <> CInt(sTokens(9)) Then
                    LogSuccess(False, "QtyOutofStock: " & ip.QtyOutofStock & " NOT " & sTokens(9))
                    Exit Function
                End If
                If o.GetQtyAvailable(Nothing, _CurrentInventory, Now, True) <> CInt(sTokens(10)) Then
                    LogSuccess(False, "QtyAvailable: " & o.GetQtyAvailable(Nothing, _CurrentInventory, Now, True) & " NOT " & sTokens(10))
                    Exit Function
                End If
                If ip.QtyReorder <> CInt(sTokens(11)) Then
                    LogSuccess(False, "QtyReorder: " & ip.QtyReorder & " NOT " & sTokens(11))
                    Exit Function
                End If
                If o.GetQtyBackordered(Nothing, _CurrentInventory, Now, True) <> CInt(sTokens(12)) Then
                    LogSuccess(False, "QtyBackordered: " & o.GetQtyBackordered(Nothing, _CurrentInventory, Now, True) & " NOT " & sTokens(12))
                    Exit Function
                End If
                ' don't expect exact, it depends as far as price calculation on the inventory from sales before payments and then return, which reduces the cost
                If modMisc.MoneyRoundingPrecise(o.GetAverageCost(Nothing, _CurrentInventory, Now, True)) <> modMisc.MoneyRoundingPrecise(CDec(sTokens(13)) * 100) Then
                    LogSuccess(False, "AverageCost: " & MoneyFormatExtended(o.GetAverageCost(Nothing, _CurrentInventory, Now, True)) & " NOT " & sTokens(13))
                    Exit Function
                End If
                ' The onsite flag is token 14 here; ParseProductStep wrote it from token 8.
                If ip.IsOnsiteItem <> CBool(sTokens(14)) Then
                    LogSuccess(False, "IsOnsiteItem: " & ip.IsOnsiteItem & " NOT " & sTokens(14))
                    Exit Function
                End If
                ' Success is logged only when every comparison above has matched.
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

End Class
