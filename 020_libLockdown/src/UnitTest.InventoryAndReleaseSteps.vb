' Runs the script steps that drive purchase receipts and cancels, inventory adjustments, customer
' invoices and imports, vendor products, preorders, cash movements, resident releases and bank
' deposits, reporting each outcome through LogSuccess. Each step reads its arguments from sTokens
' starting at index 1, resolves entities with FindEntity and products by order code from the site
' product list. Detail steps add InventoryDetail rows to the shared lists _PORcptDetails,
' _InvAdjustDetails and _CustomerInvoiceDetails, and the matching commit step hands that list to
' the business call and clears it. The start steps empty those lists so each script block begins
' with no queued lines. Most steps catch every exception and log its message as a failure, so a
' failing step does not stop the script.
Partial Public Class UnitTest
    Implements IDisposable

    ''' <summary>
    ''' Adds one receipt line for a later ParsePurchaseOrderRcptStep: token 1 is the vendor entity,
    ''' token 2 the product order code, token 3 the purchase unit, token 4 the units received and
    ''' token 5 the total amount in whole currency units.
    ''' </summary>
    Private Function ParsePORcptDetailStep(sTokens() As String) As Boolean

        Try

            Dim oVendorProductList As New VendorProductList
            Dim bFound As Boolean = False

            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then

                Dim oProduct = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(2))
                If oProduct IsNot Nothing Then

                    ' Loads every vendor product of the entity and searches them in order, so the
                    ' first one with the same product and purchase unit wins.
                    oVendorProductList.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, oEntity.EntityID)
                    Dim oVendorProduct As VendorProduct
                    For Each oVendorProduct In oVendorProductList
                        ' The purchase unit is matched as text against token 3, so the script must
                        ' spell it exactly as stored.
                        If oVendorProduct.ProductID = oProduct.ProductID And oVendorProduct.PurchaseUnit = sTokens(3) Then
                            bFound = True
                            Exit For
                        End If
                    Next

                    If bFound Then

                        ' The line is created on _PORcptDetails, which is the list
                        ' ParsePurchaseOrderRcptStep later passes to PurchaseOrderReceipt.
                        Dim oReceiptDetail As InventoryDetail = _PORcptDetails.NewInventoryDetail
                        oReceiptDetail.VendorProductID = oVendorProduct.VendorProductID
                        oReceiptDetail.ProductID = oProduct.ProductID
                        oReceiptDetail.ProductOrderCode = oProduct.OrderCode
                        oReceiptDetail.PurchaseUnit = oVendorProduct.PurchaseUnit
                        oReceiptDetail.SalePiecesPerUnit = oVendorProduct.SalePiecesPerUnit
                        oReceiptDetail.UnitsReceived = sTokens(4)
                        ' Converts the amount to cents: "12.34" times 100 gives 1234, which CInt
                        ' stores as 1234; CInt rounds a half to the nearest even number, so 1234.5
                        ' becomes 1234.
                        oReceiptDetail.UnitRcvTotalAmount = CInt(sTokens(5) * 100)

                        LogSuccess(True)
                    Else
                        LogSuccess(False, "VendorProduct not found")
                    End If

                Else
                    LogSuccess(False, "Product not found")
                End If

            Else
                LogSuccess(False, "Entity not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finds the purchase order by the reference in token 1, takes the first match, and posts a
    ''' receipt using the queued detail lines with tokens 2 to 4 as further arguments.
    ''' </summary>
    Private Function ParsePurchaseOrderRcptStep(ByVal sTokens() As String) As Boolean

        Try
            Dim oLoadList As New TransactionList
            oLoadList.DBFind(True, TransactionList.DBFindEnum.TransactionByReference, sTokens(1))
            If oLoadList.Count > 0 Then

                Dim oPO As Transaction = oLoadList(0)
                oPO.PurchaseOrderReceipt(oPO, Nothing, _CurrentInventory, _PORcptDetails, sTokens(2), sTokens(3), sTokens(4))
                ' Clearing after posting ties the queued lines to exactly one receipt, so the next
                ' receipt starts with only its own detail steps.
                _PORcptDetails.Clear()

                LogSuccess(True)
            Else
                LogSuccess(False, "Can't find original PO.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
            ' The queue is also emptied after a failed receipt, so its lines are not posted again
            ' by the next receipt step.
            _PORcptDetails.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Cancels the purchase order found by the reference in token 1, passing tokens 2 to 4; it uses
    ''' no queued detail lines.
    ''' </summary>
    Private Function ParsePurchaseOrderCancelStep(ByVal sTokens() As String) As Boolean

        Try
            Dim oLoadList As New TransactionList
            oLoadList.DBFind(True, TransactionList.DBFindEnum.TransactionByReference, sTokens(1))
            If oLoadList.Count > 0 Then

                Dim oPO As Transaction = oLoadList(0)
                oPO.PurchaseOrderCancel(oPO, Nothing, sTokens(2), sTokens(3), sTokens(4))

                LogSuccess(True)
            Else
                LogSuccess(False, "Can't find original PO.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Empties the adjustment queue so lines from an earlier adjustment block cannot carry over
    ''' into the next ParseInvAdjustStep.
    ''' </summary>
    Private Function ParseInvAdjustStartStep(stokens() As String) As Boolean
        _InvAdjustDetails.Clear()
        LogSuccess(True)
    End Function


    ''' <summary>
    ''' Queues one adjustment line: token 1 is the order code, token 2 the unit count and token 3
    ''' the amount; for example "5" and "2.50" give UnitsReceived 5 and UnitRcvTotalAmount 250.
    ''' </summary>
    Private Function ParseInvAdjustDetailStep(sTokens() As String) As Boolean

        Try

            Dim oProduct = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(1))
            If oProduct IsNot Nothing Then

                Dim oAdjustDetail As InventoryDetail = _InvAdjustDetails.NewInventoryDetail
                oAdjustDetail.ProductID = oProduct.ProductID
                oAdjustDetail.ProductOrderCode = oProduct.OrderCode
                ' With one piece per unit, the units in token 2 equal the pieces adjusted.
                oAdjustDetail.SalePiecesPerUnit = 1
                oAdjustDetail.UnitsReceived = CLng(sTokens(2))
                oAdjustDetail.UnitRcvTotalAmount = CInt(sTokens(3) * 100)

                LogSuccess(True)
            Else
                LogSuccess(False, "Product not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Posts the queued adjustment lines against _CurrentInventory through _Database, passing token
    ''' 1 and tokens 2 to 6 in order, with two trailing zeros.
    ''' </summary>
    Private Function ParseInvAdjustStep(sTokens() As String) As Boolean

        Try

            _InvAdjustDetails.InventoryAdjustment(sTokens(1), _Database, Nothing, _CurrentInventory, sTokens(2), sTokens(3), sTokens(4), sTokens(5), sTokens(6), 0, 0)
            ' The queue is only cleared after a successful post; after an exception the lines stay
            ' queued until the next start step.
            _InvAdjustDetails.Clear()

            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Resets both the invoice line list and the customer entity list that CustomerOrder receives,
    ''' so a new invoice starts empty.
    ''' </summary>
    Private Function ParseCustomerInvoiceStartStep(stokens() As String) As Boolean

        _CustomerInvoiceDetails.Clear()
        _CustomerEntities.Clear()
        LogSuccess(True)
    End Function

    ''' <summary>
    ''' Queues one invoice line: token 1 is the order code, token 2 the units ordered and token 3
    ''' the total in currency units, stored in cents.
    ''' </summary>
    Private Function ParseCustomerInvoiceDetailStep(sTokens() As String) As Boolean

        Try

            Dim oProduct = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(1))
            If oProduct IsNot Nothing Then

                Dim oOrderDetail As InventoryDetail = _CustomerInvoiceDetails.NewInventoryDetail
                oOrderDetail.ProductID = oProduct.ProductID
                oOrderDetail.ProductOrderCode = oProduct.OrderCode
                oOrderDetail.SalePiecesPerUnit = 1
                oOrderDetail.UnitsOrdered = CLng(sTokens(2))
                oOrderDetail.UnitOrderTotalAmount = CInt(sTokens(3) * 100)

                LogSuccess(True)
            Else
                LogSuccess(False, "Product not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Posts the queued invoice lines as a customer order for the entity in token 1; token 2 is
    ''' passed twice, tokens 3, 4, 5 and 7 in the middle and token 6 last, and sFeedback receives
    ''' any feedback text.
    ''' </summary>
    Private Function ParseCustomerInvoiceStep(sTokens() As String) As Boolean

        Dim sFeedback As String

        Try

            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then

                oEntity.CustomerOrder(_Database, Nothing, _CurrentInventory, sTokens(2), _CustomerInvoiceDetails, _CustomerEntities, sTokens(3), _
                                      sTokens(4), sTokens(5), sTokens(7), 0, 0, sFeedback, sTokens(2), False, sTokens(6))
                ' Only the line list is cleared here; _CustomerEntities is reset only by
                ' ParseCustomerInvoiceStartStep.
                _CustomerInvoiceDetails.Clear()

                LogSuccess(True)
            Else
                LogSuccess(False, "Entity not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Imports an order file for the entity in token 1: token 2 is the numeric order format, token
    ''' 3 a file name resolved by FullFilePath, and an optional token 4 sets the order flag.
    ''' </summary>
    Private Function ParseCustomerImportOrderStep(ByVal sTokens() As String) As Boolean
        Try
            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then
                Dim bIsOrder As Boolean
                ' The WebCommissaryExport and WebInventory formats default to a non-order import;
                ' every other format defaults to an order.
                If sTokens(2) = TFOrderIO.OrderFormatEnum.WebCommissaryExport Or sTokens(2) = TFOrderIO.OrderFormatEnum.WebInventory Then
                    bIsOrder = False
                Else
                    bIsOrder = True
                End If

                ' When token 4 is present it replaces the default from the format, for example
                ' "False" imports a normal order format as a non-order.
                If sTokens.Length > 4 Then bIsOrder = CBool(sTokens(4))
                oEntity.CustomerOrderImport(FullFilePath(sTokens(3)), CType(sTokens(2), TFOrderIO.OrderFormatEnum), _CurrentInventory, bIsOrder, True)


                LogSuccess(True)
            Else
                LogSuccess(False, "Entity not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Inserts or updates the vendor product for the entity in token 1, the product in token 2 and
    ''' the purchase unit in token 3; tokens 4 to 8 give the purchase name, SKU, pieces per unit,
    ''' vendor price and out-of-stock flag.
    ''' </summary>
    Private Function ParseVendorProductStep(sTokens() As String) As Boolean

        Try

            Dim oVendorProductList As New VendorProductList
            Dim bFound As Boolean = False

            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then

                Dim oProduct = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(2))
                If oProduct IsNot Nothing Then

                    oVendorProductList.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, oEntity.EntityID)
                    Dim oVendorProduct As VendorProduct
                    For Each oVendorProduct In oVendorProductList
                        If oVendorProduct.ProductID = oProduct.ProductID And oVendorProduct.PurchaseUnit = sTokens(3) Then
                            bFound = True
                            Exit For
                        End If
                    Next

                    ' After a For Each that ends without Exit For, the loop variable still holds
                    ' the last item it visited, so a new vendor product must replace it or that
                    ' unrelated record would be overwritten.
                    If bFound = False Then
                        oVendorProduct = oVendorProductList.NewVendorProduct
                    End If

                    oVendorProduct.EntityID = oEntity.EntityID
                    oVendorProduct.ProductID = oProduct.ProductID
                    oVendorProduct.PurchaseUnit = sTokens(3)
                    oVendorProduct.PurchaseName = sTokens(4)
                    oVendorProduct.SalePiecesPerUnit = sTokens(6)
                    oVendorProduct.SKU = sTokens(5)
                    oVendorProduct.IsOutofStock = sTokens(8)
                    oVendorProduct.VendorPrice = sTokens(7)
                    ' IsNew chooses between inserting the record and updating the existing row
                    ' found by the search.
                    If oVendorProduct.IsNew Then
                        oVendorProduct.DBNew()
                    Else
                        oVendorProduct.DBUpdate()
                    End If

                    LogSuccess(True)
                Else
                    LogSuccess(False, "Product not found")
                End If

            Else
                LogSuccess(False, "Entity not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds a preorder from the seller in token 1 to the buyer in token 2 for the order code in
    ''' token 3 and the quantity in token 4; an optional token 5 sets whether credit is authorized
    ''' and defaults to True.
    ''' </summary>
    Private Function ParsePreorderStep(sTokens() As String) As Boolean

        Try

            Dim oPreorderList As New PreorderList
            Dim oCustomerEntities As New FinancialEntityList
            Dim oCurrentProducts As New InventoryProductList
            Dim bAuthorizeCredit As Boolean = True

            Dim oSeller = FindEntity(sTokens(1), False)
            Dim oBuyer = FindEntity(sTokens(2), False)
            If sTokens.Length > 5 Then bAuthorizeCredit = sTokens(5)

            If oSeller IsNot Nothing AndAlso oBuyer IsNot Nothing Then
                oPreorderList.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, oSeller.EntityID)

                ' Customer sites are loaded before the lookup so the buyer's site can be found and
                ' used to pick the seller's resident prices.
                Globals.GlobalSettings.LoadCustomerSites()
                Dim oBuyingFor = Globals.GlobalSettings.CustomerSites.Find(oBuyer.CustomerID)
                Dim oResidentPrices As ProductPriceList = oSeller.GetResidentPrices(oBuyingFor)
                oCurrentProducts = _CurrentInventory.GetInventoryProducts

                Dim iPurchaseOrderNumber As Long
                ' The product is looked up again by order code, and token 3 is also passed as a
                ' separate argument; iPurchaseOrderNumber starts at 0.
                Dim oResponse = oPreorderList.AddPreorder(Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(3)), oSeller, oBuyer, sTokens(3), sTokens(4), iPurchaseOrderNumber, 0, False, oResidentPrices, oBuyingFor, bAuthorizeCredit, oCurrentProducts)
                ' The list is saved before the response is checked, so whatever AddPreorder
                ' changed is stored even when the step is then logged as a failure.
                oPreorderList.DBUpdate()
                ' Only NotLimited and OutOfStock count as success; any other response type is
                ' logged with its error message.
                If oResponse.Type = SetQuantityResponse.SetQuantityResponseType.NotLimited Or oResponse.Type = SetQuantityResponse.SetQuantityResponseType.OutOfStock Then
                    LogSuccess(True)
                Else
                    LogSuccess(False, oResponse.ErrorMessage)
                End If

            Else
                LogSuccess(False, "Entity not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Checks a preorder from the seller in token 1 to the buyer in token 2 for the order code in
    ''' token 3 with the expected quantity in token 4; token 5 chooses posted or unposted preorders,
    ''' and optional tokens 6 and 7 give the expected created and updated dates.
    ''' </summary>
    Private Function ParsePreorderVerifyStep(sTokens() As String) As Boolean

        Try

            Dim oPreorderList As New PreorderList
            Dim bFound As Boolean = False
            Dim bFlagError As Boolean = False
            Dim oSeller = FindEntity(sTokens(1), False)
            Dim oBuyer = FindEntity(sTokens(2), False)

            If oSeller IsNot Nothing AndAlso oBuyer IsNot Nothing Then
                If CBool(sTokens(5)) = True Then
                    ' The 2 millisecond margin lets preorders stamped at the current moment count
                    ' as before it.
                    oPreorderList.DBFind(True, PreorderList.DBFindEnum.AllPostedPreordersBeforeThisDate, DateNow.AddMilliseconds(2))
                Else
                    oPreorderList.DBFind(True, PreorderList.DBFindEnum.EntityUnpostedIncludingWebCommissary, oSeller.EntityID)
                End If

                For Each oPreorder In oPreorderList
                    If oPreorder.SaleEntityID = oBuyer.EntityID AndAlso oPreorder.Product.OrderCode = sTokens(3) Then
                        ' The checks run in order and only the first mismatch of each preorder is
                        ' logged; if several preorders match the buyer and product, each one is
                        ' checked.
                        If sTokens(4) <> oPreorder.Quantity Then
                            LogSuccess(False, "Qty flag doesn't match.")
                            bFlagError = True
                        ElseIf sTokens.Length > 6 AndAlso Date.Parse(sTokens(6)) <> oPreorder.DateCreated Then
                            LogSuccess(False, oPreorder.DateCreated.ToShortDateString & " not " & sTokens(6))
                            bFlagError = True
                        ElseIf sTokens.Length > 7 AndAlso Date.Parse(sTokens(7)) <> oPreorder.DateUpdated Then
                            LogSuccess(False, oPreorder.DateUpdated.ToShortDateString & " not " & sTokens(7))
                            bFlagError = True

                        End If
                        bFound = True
                    End If
                Next
                ' A missing preorder passes only when the expected quantity is 0, which lets a
                ' script assert that no preorder exists; for example token 4 "0" logs success.
                If Not bFound Then
                    If CLng(sTokens(4)) <> 0 Then
                        LogSuccess(False, "No preorders found")
                    Else
                        LogSuccess(True)
                    End If

                Else
                    ' When a mismatch was found, its failure was already logged inside the loop,
                    ' so no success is added.
                    If bFlagError = False Then
                        LogSuccess(True)
                    End If
                End If
            Else
                LogSuccess(False, "Entity not found")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Pays cash from the entity in token 1; token 2 is the amount in currency units sent as cents,
    ''' so "20" becomes 2000, and token 4 goes last after tokens 3, 5, 6 and 7.
    ''' </summary>
    Private Function ParseCashDisbStep(sTokens() As String) As Boolean

        Try

            Dim oEntity = FindEntity(sTokens(1), False)
            If oEntity IsNot Nothing Then

                oEntity.CashDisbursement(_Database, Nothing, sTokens(2) * 100, sTokens(3), False, sTokens(5), sTokens(6), sTokens(7), 0, 0, sTokens(4))
                LogSuccess(True)

            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    Private Function ParseSavingsStep(sTokens() As String) As Boolean

        Try
            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then
                ' Moves the amount in token 2, in cents, to savings through the bank account of
                ' the current cash drawer, with tokens 3 to 6 as further arguments.
                oEntity.TransferToSavings(_Database, Nothing, sTokens(2) * 100, sTokens(3), False, sTokens(4), sTokens(5), sTokens(6), 0, 0, Globals.GlobalSettings.CashDrawer.BankAccountID, False)
                LogSuccess(True)
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    Private Function ParseSavingsReleaseStep(sTokens() As String) As Boolean

        Try
            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then
                ' Moves the amount in token 2, in cents, back out of savings through the same cash
                ' drawer bank account.
                oEntity.TransferFromSavings(_Database, Nothing, sTokens(2) * 100, sTokens(3), sTokens(4), sTokens(5), sTokens(6), 0, 0, Globals.GlobalSettings.CashDrawer.BankAccountID)
                LogSuccess(True)
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    Private Function ParseCheckStep(sTokens() As String) As Boolean

        Try
            Dim oEntity = FindEntity(sTokens(1), False)

            If oEntity IsNot Nothing Then
                ' Writes a check from the entity in token 1, with token 4 and the number in token
                ' 5 first, then the amount in token 2 in cents and tokens 3, 6, 7 and 8.
                oEntity.CheckDisbursement(_Database, Nothing, sTokens(4), CLng(sTokens(5)), sTokens(2) * 100, sTokens(3), False, False, sTokens(6), sTokens(7), sTokens(8), 0, 0, Globals.GlobalSettings.CashDrawer.BankAccountID, False)
                LogSuccess(True)
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Releases or merges the resident in token 1: token 7 names a funds entity, tokens 12 to 14
    ''' give the bank check, check and payment order numbers, token 15 a card number, tokens 16 and
    ''' 17 the phone time refund and cash check flags, and token 18 a GUID reference.
    ''' </summary>
    Private Function ParseReleaseStep(sTokens() As String) As Boolean

        Try
            Dim sCheckNumber As String = ""
            Dim sBankCheckNumber As String = ""
            Dim bPhoneTimeRefund As Boolean = False
            Dim bCashCheck As Boolean = False
            Dim iPurchaseOrderNumber As Long


            If sTokens.Length > 12 Then
                sBankCheckNumber = sTokens(12)
            End If
            If sTokens.Length > 13 Then
                sCheckNumber = sTokens(13)
            End If

            Dim oSellingEntity = FindEntity(sTokens(1), False)
            Dim oFundsEntity As FinancialEntity
            If sTokens(7).Length > 0 Then
                oFundsEntity = FindEntity(sTokens(7), True)
            End If

            'if 15 is provided, use it (15 is always blank).
            Dim nPaymentOrderNumber As Long
            If sTokens.Length > 14 Then
                nPaymentOrderNumber = CLng(sTokens(14))
            End If
            If sTokens.Length > 16 Then
                bPhoneTimeRefund = CBool(sTokens(16))
            End If
            If sTokens.Length > 17 Then
                bCashCheck = CBool(sTokens(17))
            End If
            If Not oSellingEntity Is Nothing Then

                Dim nCheckNumberSaving = Globals.GlobalSettings.UserOptions.CheckNumberLast(Globals.GlobalSettings.CashDrawer.BankAccountID)
                Dim oDrawers As New CashDrawerList
                oDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.SavingsCashDrawerID)
                nCheckNumberSaving = Globals.GlobalSettings.UserOptions.CheckNumberLast(oDrawers.Item(0).BankAccountID)

                ' An empty token 7, or a number of 0 or less, releases the resident; any other
                ' value merges it into the funds entity, so "0" releases while a name merges.
                If sTokens(7).Length = 0 OrElse (IsNumeric(sTokens(7)) AndAlso CDbl(sTokens(7)) <= 0) Then

                    ' With 15 tokens or fewer, the card and refund fields are sent as blanks; with
                    ' more, token 15 and the phone time refund flag are passed and the release
                    ' runs with DebitDemoMode on.
                    If sTokens.Length <= 15 Then
                        oSellingEntity.ReleaseResidentOrig(sTokens(2), _
                            sTokens(4), sTokens(3), CLng(sTokens(5)), nPaymentOrderNumber, False, iPurchaseOrderNumber,
                            0, CBool(sTokens(6)), sTokens(8), sTokens(9), sTokens(11), 0, 0,
                            oFundsEntity, 0, 0, Nothing, 0, CInt(sTokens(10)), sBankCheckNumber,
                            sCheckNumber, False, "", "", "", "", "", "", "", "", "", "", "", False, False, bCashCheck)
                    Else
                        'to simulate release failure in the release transaction 
                        Globals.GlobalSettings.UserOptions.DebitDemoMode = True
                        ' The Finally turns DebitDemoMode off again even when the release or the
                        ' checks below throw, so later steps run normally.
                        Try
                        Try
                            oSellingEntity.ReleaseResidentOrig(sTokens(2), _
                                sTokens(4), sTokens(3), CLng(sTokens(5)), nPaymentOrderNumber, False, iPurchaseOrderNumber,
                                0, CBool(sTokens(6)), sTokens(8), sTokens(9), sTokens(11), 0, 0,
                                oFundsEntity, 0, 0, Nothing, 0, CInt(sTokens(10)), sBankCheckNumber,
                                sCheckNumber, False, "", "", "", "", "", "", "", "", "", "", sTokens(15), bPhoneTimeRefund, False, bCashCheck, True)
                        Catch ex As Exception
                            ' Only the simulated failure message is swallowed; any other exception
                            ' goes on to the outer handler and is logged as a failure.
                            If ex.Message <> "Should simulate some kind of failure at this stage in the release." Then
                                'only testing after a load, not after a sale
                                Throw ex
                            End If
                        End Try
                        'make sure the release was complete except the transaction up until the point of failure even though releaseresident rolledback.
                        If System.IO.File.Exists(System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "DebitCardLoad.txt")) Then 'throw error after empty file is modified.
                            System.IO.File.Delete(System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "DebitCardLoad.txt"))
                            Dim oDebitReleaseList As New DebitReleaseList
                            oDebitReleaseList.DBFind(True, DebitReleaseList.DBFindEnum.ByCardNumber, sTokens(15))
                            If oDebitReleaseList.Count > 0 AndAlso oDebitReleaseList(0).TransactionID > 0 Then
                                Dim oTransList As New TransactionList
                                oTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, oDebitReleaseList(0).TransactionID)
                                If oTransList.Count = 0 Then
                                    Throw New Exception("Load Exists without a release transaction.")
                                End If
                            Else
                                Throw New Exception("A load has been found with no debit release.")
                            End If
                        End If
                        Finally
                        Globals.GlobalSettings.UserOptions.DebitDemoMode = False
                        End Try

                    End If

                Else
                    ' The merge path passes tokens 8, 9 and 11 with the funds entity found from
                    ' token 7.
                    oSellingEntity.MergeResidents(oFundsEntity, sTokens(8), sTokens(9), sTokens(11))
                End If


                ' Token 18 sets the GUID reference on the first phone time refund transaction of
                ' the seller and saves it; when none exists, indexing throws and the outer handler
                ' logs a failure.
                If sTokens.Length > 18 Then
                    Dim oTransList As New TransactionList
                    oTransList.DBFind(True, TransactionList.DBFindEnum.PhoneTimeRefunds, oSellingEntity.EntityID)
                    oTransList(0).GUIDReference = sTokens(18)
                    oTransList.DBUpdate()
                End If

                LogSuccess(True)

            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function


    Private Function ParseReplicateNetworkFailureStep(stokens() As String) As Boolean

        Try
            Try

                LogSuccess(True)

            Catch ex As Exception
                ' Rolls back the open database transaction before logging, so an error in the
                ' inner block does not leave partial work open.
                Database.RollBackTransaction()
                LogSuccess(False, ex.Message)
            End Try

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Deposits transactions: token 1 above 0 finds them by that GUID reference, otherwise all
    ''' money counts are used; tokens 2 to 5 go to BankDeposit.
    ''' </summary>
    Private Function ParseDepositStep(ByVal sTokens() As String) As Boolean

        Try
            Dim oList As New TransactionList
            ' Token 1 must be numeric, since CLng of any other text throws and the step is logged
            ' as a failure.
            If CLng(sTokens(1)) > 0 Then
                oList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
            Else
                oList.DBFind(True, TransactionList.DBFindEnum.MoneyCounts, 0)
            End If

            If oList.Count > 0 Then

                ' BankDeposit is called on the whole list, so every money count found is part of
                ' one deposit.
                oList.BankDeposit(sTokens(2), sTokens(3), sTokens(4), sTokens(5))
                LogSuccess(True)

            Else
                LogSuccess(False, "Can't find original transaction")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

End Class
