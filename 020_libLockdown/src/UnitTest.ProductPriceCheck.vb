' Checks one stored field of a product's pricing row in a given price list against an expected
' value taken from a tokenized test line, then reports pass or fail through LogSuccess. The price
' list is loaded from the database by ID and must be unique. The product comes from the in-memory
' global product list by order code. All pricing rows of that price list are then loaded and the
' product's row is picked from them. Lookup failures, conversion errors and unknown field names
' all end as a failed result rather than stopping the run.
Imports System.Data.SqlClient
Imports log4net

Partial Public Class UnitTest
    Implements IDisposable

    ''' <summary>
    ''' Token layout: index 1 is the price list ID, 2 the product order code, 3 the field name and 4
    ''' the expected value; index 0 is not read here. For example, tokens ending "5", "1001",
    ''' "SitePrice", "250" check SitePrice of order code 1001 in price list 5.
    ''' </summary>
    Private Sub ParseProductPriceCheck(sTokens() As String)

        ' These conversions run before the Try, so a short token array or non-numeric ID text
        ' throws to the caller instead of being logged through LogSuccess.
        Dim lPriceListID As Integer = CInt(sTokens(1))
        Dim lOrderCode As Integer = CInt(sTokens(2))
        Dim sFieldName As String = sTokens(3)
        Dim sFieldValue As String = sTokens(4)

        Try


            ' A database lookup by ID should give exactly one row; both zero and several rows
            ' throw into the Catch below.
            Dim oPriceListList As New PriceListList
            oPriceListList.DBFind(PriceListList.DBFindEnum.ByID, lPriceListID)
            If oPriceListList.Count > 1 Then
                Throw New Exception(String.Format("Multiple Pricelist with ID ""{0}"" found", lPriceListID))
            ElseIf oPriceListList.Count = 0 Then
                Throw New Exception(String.Format("No Pricelist with ID ""{0}"" found", lPriceListID))
            End If
            ' Exactly one row remains at this point, so index 0 is that price list.
            Dim oPriceList As PriceList = oPriceListList.Item(0)

            ' The product is looked up in the shared in-memory list rather than the database, and
            ' Find gives Nothing when no product has this order code.
            Dim oProduct As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, lOrderCode)
            If IsNothing(oProduct) Then
                Throw New Exception(String.Format("No Product with OrderCode ""{0}"" found", lOrderCode))
            End If

            ' Every pricing row of the price list is loaded; the count check covers the whole
            ' list, and the row for this product is chosen afterward from these rows.
            Dim oProductPricingList As New ProductPriceList
            oProductPricingList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, oPriceList.PriceListID)
            If oProductPricingList.Count = 0 Then
                Throw New Exception(String.Format("No ProductPricing with ProductID ""{0}"" and PriceListID ""{1}"" found", oProduct.ProductID, oPriceList.PriceListID))
            End If
            ' If no row matches the product and price list, reading a field in the Select below
            ' throws, and the Catch reports that as a failure.
            Dim oProductPricing As ProductPrice = oProductPricingList.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList, oProduct.ProductID, oPriceList.PriceListID)

            ' The result starts as a pass and only a mismatch or an unknown field name clears it;
            ' sFailedText stays empty when the check passes.
            Dim bSuccess As Boolean = True
            Dim sFailedText As String = ""
            Dim sResult As String = ""

            ' Upper-casing makes field names case-insensitive, so "siteprice" and "SitePrice" both
            ' match; a Nothing name matches no case and falls to Case Else.
            Select Case sFieldName?.ToUpper
                ' Boolean fields convert the expected text with CBool, which accepts
                ' "True"/"False" and numeric text (nonzero is True, "0" is False); other text
                ' throws and is caught as a failure.
                Case "ISACTIVE" : sResult = oProductPricing.IsActive : bSuccess = (oProductPricing.IsActive = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsActive, CBool(sFieldValue))
                Case "ISACTIVEWEB" : sResult = oProductPricing.IsActiveWeb : bSuccess = (oProductPricing.IsActiveWeb = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsActiveWeb, CBool(sFieldValue))
                Case "ISACTIVEVEND" : sResult = oProductPricing.IsActiveVend : bSuccess = (oProductPricing.IsActiveVend = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsActiveVend, CBool(sFieldValue))
                Case "OUTOFSTOCK" : sResult = oProductPricing.OutOfStock : bSuccess = (oProductPricing.OutOfStock = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.OutOfStock, CBool(sFieldValue))

                ' Price fields convert the expected text with CInt, which rounds decimal text, so
                ' "199.6" becomes 200 before the comparison; the failure message repeats the raw
                ' token rather than the converted number.
                Case "SITEPRICE" : sResult = oProductPricing.SitePrice : bSuccess = (oProductPricing.SitePrice = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.SitePrice, sFieldValue)
                Case "RESIDENTPRICE" : sResult = oProductPricing.ResidentPrice : bSuccess = (oProductPricing.ResidentPrice = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.ResidentPrice, sFieldValue)
                Case "WEBPRICE" : sResult = oProductPricing.WebPrice : bSuccess = (oProductPricing.WebPrice = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebPrice, sFieldValue)
                Case "VENDPRICE" : sResult = oProductPricing.VendPrice : bSuccess = (oProductPricing.VendPrice = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.VendPrice, sFieldValue)

                ' The four store tax flags and the four web tax flags below use the same Boolean
                ' comparison as the active flags.
                Case "ISTAXABLE" : sResult = oProductPricing.IsTaxable : bSuccess = (oProductPricing.IsTaxable = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsTaxable, CBool(sFieldValue))
                Case "ISTAXABLE2" : sResult = oProductPricing.IsTaxable2 : bSuccess = (oProductPricing.IsTaxable2 = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsTaxable2, CBool(sFieldValue))
                Case "ISTAXABLE3" : sResult = oProductPricing.IsTaxable3 : bSuccess = (oProductPricing.IsTaxable3 = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsTaxable3, CBool(sFieldValue))
                Case "ISTAXABLE4" : sResult = oProductPricing.IsTaxable4 : bSuccess = (oProductPricing.IsTaxable4 = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsTaxable4, CBool(sFieldValue))
                Case "WEBTAXABLE" : sResult = oProductPricing.WebTaxable : bSuccess = (oProductPricing.WebTaxable = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxable, CBool(sFieldValue))
                Case "WEBTAXABLE2" : sResult = oProductPricing.WebTaxable2 : bSuccess = (oProductPricing.WebTaxable2 = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxable2, CBool(sFieldValue))
                Case "WEBTAXABLE3" : sResult = oProductPricing.WebTaxable3 : bSuccess = (oProductPricing.WebTaxable3 = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxable3, CBool(sFieldValue))
                Case "WEBTAXABLE4" : sResult = oProductPricing.WebTaxable4 : bSuccess = (oProductPricing.WebTaxable4 = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxable4, CBool(sFieldValue))

                ' Exempt amounts are compared as whole numbers after CInt conversion of the
                ' expected text.
                Case "EXEMPTAMOUNT" : sResult = oProductPricing.ExemptAmount : bSuccess = (oProductPricing.ExemptAmount = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.ExemptAmount, sFieldValue)
                Case "TAXEXEMPTAMOUNT" : sResult = oProductPricing.TaxExemptAmount : bSuccess = (oProductPricing.TaxExemptAmount = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.TaxExemptAmount, sFieldValue)

                ' Markup percentages are parsed with Double.Parse under the current culture and
                ' compared for exact equality, so the expected text must give exactly the stored
                ' value; "7.50" and "7.5" parse to the same number.
                Case "MARKUPPERCENT" : sResult = oProductPricing.MarkupPercent : bSuccess = (oProductPricing.MarkupPercent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.MarkupPercent, sFieldValue)
                Case "WEBMARKUPPERCENT" : sResult = oProductPricing.WebMarkupPercent : bSuccess = (oProductPricing.WebMarkupPercent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebMarkupPercent, sFieldValue)
                Case "VENDMARKUPPERCENT" : sResult = oProductPricing.VendMarkupPercent : bSuccess = (oProductPricing.VendMarkupPercent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.VendMarkupPercent, sFieldValue)

                ' The commissionable amount follows the integer pattern used for prices.
                Case "COMMISSIONABLEAMOUNT" : sResult = oProductPricing.CommissionableAmount : bSuccess = (oProductPricing.CommissionableAmount = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.CommissionableAmount, sFieldValue)

                ' All eight tax rate percentages, store and web, use the same Double.Parse exact
                ' comparison as the markup fields.
                Case "TAXRATEPERCENT" : sResult = oProductPricing.TaxRatePercent : bSuccess = (oProductPricing.TaxRatePercent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.TaxRatePercent, sFieldValue)
                Case "TAXRATE2PERCENT" : sResult = oProductPricing.TaxRate2Percent : bSuccess = (oProductPricing.TaxRate2Percent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.TaxRate2Percent, sFieldValue)
                Case "TAXRATE3PERCENT" : sResult = oProductPricing.TaxRate3Percent : bSuccess = (oProductPricing.TaxRate3Percent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.TaxRate3Percent, sFieldValue)
                Case "TAXRATE4PERCENT" : sResult = oProductPricing.TaxRate4Percent : bSuccess = (oProductPricing.TaxRate4Percent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.TaxRate4Percent, sFieldValue)
                Case "WEBTAXRATEPERCENT" : sResult = oProductPricing.WebTaxRatePercent : bSuccess = (oProductPricing.WebTaxRatePercent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxRatePercent, sFieldValue)
                Case "WEBTAXRATE2PERCENT" : sResult = oProductPricing.WebTaxRate2Percent : bSuccess = (oProductPricing.WebTaxRate2Percent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxRate2Percent, sFieldValue)
                Case "WEBTAXRATE3PERCENT" : sResult = oProductPricing.WebTaxRate3Percent : bSuccess = (oProductPricing.WebTaxRate3Percent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxRate3Percent, sFieldValue)
                Case "WEBTAXRATE4PERCENT" : sResult = oProductPricing.WebTaxRate4Percent : bSuccess = (oProductPricing.WebTaxRate4Percent = Double.Parse(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.WebTaxRate4Percent, sFieldValue)

                ' Auto-price and indigent flags are Boolean checks; PickList below is compared as
                ' an integer.
                Case "ISAUTOPRICE" : sResult = oProductPricing.IsAutoPrice : bSuccess = (oProductPricing.IsAutoPrice = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsAutoPrice, CBool(sFieldValue))
                Case "ISINDIGENT" : sResult = oProductPricing.IsIndigent : bSuccess = (oProductPricing.IsIndigent = CBool(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.IsIndigent, CBool(sFieldValue))
                Case "PICKLIST" : sResult = oProductPricing.PickList : bSuccess = (oProductPricing.PickList = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.PickList, sFieldValue)

                ' Mass and volume are compared as integers, so fractional expected text is rounded
                ' by CInt first.
                Case "MASS" : sResult = oProductPricing.Mass : bSuccess = (oProductPricing.Mass = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.Mass, sFieldValue)
                Case "VOLUME" : sResult = oProductPricing.Volume : bSuccess = (oProductPricing.Volume = CInt(sFieldValue)) : If Not bSuccess Then sFailedText = String.Format("{0} does not equal {1}", oProductPricing.Volume, sFieldValue)

                ' Unknown field names are reported as a failure naming the field, instead of
                ' throwing.
                Case Else
                    bSuccess = False
                    sFailedText = String.Format("Code changes required to compare {0}", sFieldName)
            End Select

            ' The normal path reports exactly once, with the mismatch text when the values differ.
            LogSuccess(bSuccess, sFailedText)

        Catch ex As Exception
            ' Any exception inside the Try, such as a missing price list or product, a missing
            ' pricing row, or expected text that does not convert, is reported as a failure with
            ' the full exception text including its stack trace.
            LogSuccess(False, ex.ToString)
        End Try

    End Sub

End Class
