' Runs request handlers for kiosk ordering, bond balances and payments, smart card loads and
' confirmations, ordering-enabled checks and Gold Pass bills. Each handler takes a token array and
' returns a reply string, most often semicolon-separated, and most of them read a resident
' identifier from element 4. The single-result lookups find residents by resident ID, phone order
' ID or GUID, and products by order code, returning the first match or Nothing. Card loads and
' Gold Pass bills first search for the GUID reference carried in the tokens, so a repeated request
' reuses the earlier transaction instead of billing again. SerializeBase64 and DeserializeBase64
' wrap a binary-formatted object with a length prefix.
Imports libLockdown
Imports clDatabase
Imports log4net

Partial Public Class RequestFiller

    ''' <summary>
    ''' Adds a preorder for the resident in token 4, using the product order code in token 5 and the
    ''' quantity in token 6. The reply is
    ''' "preorderID;phoneticName;responseType;cartTotal;balanceLeft;error;itemCartCount;itemCount;timestamp".
    ''' </summary>
    Private Function ProcessOrderItemKiosk(ByVal sTokens() As String) As String
        Dim intQuantity As Integer = CInt(sTokens(6))
        Dim intRetailPrice As Integer
        Dim lngPreorderID As Long
        Dim resident As FinancialEntity = FindEntity(CStr(sTokens(4)))
        Dim qty As SetQuantityResponse
        Dim kioskProduct As Product
        Dim prodName As String = ""
        Dim orderCode As String = ""
        Dim preorders As PreorderList

        ' The product lookup depends on the onsite setting, and the same setting later decides
        ' which preorders count toward the cart totals.
        If GlobalSettings.UserOptions.SendOnsiteProductsToKiosk() Then
            'ONSITE ITEMS:
            kioskProduct = FindProduct(CStr(sTokens(5)))
        Else
            'COMMISSARY ITEMS:
            kioskProduct = FindProductByOrderCodeAndIsOnsiteItem(CStr(sTokens(5)))
        End If
        ' When ordering is blocked or the resident is unknown, no preorder is added and preorders
        ' stays Nothing. The totals below are then skipped, so cartTotal and both counts reply as
        ' 0.
        If GlobalSettings.UserOptions.BlockOrdering OrElse resident Is Nothing Then
            qty = New SetQuantityResponse
            qty.Type = SetQuantityResponse.SetQuantityResponseType.CommissaryBlocked
            qty.ErrorMessage = "Ordering temporarily disabled."
        Else
            If (Not kioskProduct Is Nothing) Then
                prodName = kioskProduct.GetPhoneticDescription
                orderCode = kioskProduct.OrderCode
            End If
            ' Preorders are kept per sale fund. The resident's list is loaded for the default sale
            ' entity, and the new item is added against that same fund.
            Dim primaryFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID())
            preorders = resident.GetPreorders(CInt(primaryFund.EntityID))
            If Not resident Is Nothing Then _
                qty = preorders.AddPreorder( _
                    kioskProduct, _
                    resident, _
                    primaryFund, _
                    orderCode, _
                    intQuantity, _
                    lngPreorderID, _
                    intRetailPrice, _
                    False, _
                    resident.GetResidentPrices, _
                    GlobalSettings.OnsiteCustomer, _
                    GlobalSettings.UserOptions.PhoneCheckRestrictionsDuringOrder, _
                    _InventoryProducts _
                )
            ' The list is saved and then reloaded, so the totals below include the preorder that
            ' was just added.
            preorders.DBUpdate()
            preorders = resident.GetPreorders(CInt(primaryFund.EntityID))
        End If
        Dim res As New System.Text.StringBuilder
        Dim allPreordersForResident As New PreorderList
        Dim cartTotal As Integer
        Dim itemCount As Integer
        Dim itemCartCount As Integer
        If (Not preorders Is Nothing) Then
            If GlobalSettings.UserOptions.SendOnsiteProductsToKiosk() = True Then
                'ONSITE ITEMS:
                preorders.CopyInto(allPreordersForResident.BaseDataset)
            Else
                'COMMISSARY ITEMS:
                Dim commissaryProducts As New ProductList

                ' In commissary mode, only preorders whose product is returned by this ID-list
                ' lookup are copied into the working list used for totals.
                commissaryProducts.DBFind(True, _
                    ProductList.DBFindEnum.ProductIDList, _
                    preorders.BuildIDList(PreorderList.BuildListEnum.ProductID))

                preorders.CopyInto( _
                    allPreordersForResident.BaseDataset, _
                    "ProductID IN " & commissaryProducts.MakeListString)
            End If

            ' The first call takes the whole cart total. The second is filtered to the ordered
            ' product and fills the per-item counts.
            allPreordersForResident.GetTotals(, , , , cartTotal)
            allPreordersForResident.GetTotals("ProductID = " & kioskProduct.ProductID, , itemCartCount, itemCount)
        End If
        res.Append(lngPreorderID)
        res.Append(";")
        res.Append(prodName)
        res.Append(";")
        res.Append(CInt(CInt(qty.Type)))
        res.Append(";")
        res.Append(cartTotal)
        res.Append(";")
        ' This is the balance left after the cart is paid. For example, a primary balance of 2500
        ' with a cart of 700 replies 1800. A missing resident replies 0.
        res.Append(If(resident IsNot Nothing, resident.GetPrimaryAccountBalance() - cartTotal, 0))
        res.Append(";")
        res.Append(qty.ErrorMessage)
        res.Append(";")
        res.Append(itemCartCount)
        res.Append(";")
        res.Append(itemCount)
        res.Append(";")
        res.Append(System.DateTime.Now.ToString())
        Return (res.ToString)
    End Function

    ''' <summary>
    ''' Sums what the resident in token 4 still owes across all bonds, including both unpaid fee
    ''' amounts, and returns the sum as text.
    ''' </summary>
    Private Function ProcessBondTotal(ByVal sTokens() As String) As String
        Dim resident As FinancialEntity = FindEntity(sTokens(4))
        Dim bonds As New TransactionList
        bonds.DBFind(True, _
            TransactionList.DBFindEnum.BondsByEntityID, _
            resident.EntityID)
        Dim nBondAmount As Integer = 0
        bonds.LoadDetailList()
        For Each t As Transaction In bonds
            ' A percent-deposit bond counts a tenth of its written amount. For example,
            ' WriteAmount 5000, ClrAmount 200 and one fee of 300 with 100 collected gives 500 -
            ' 200 + 200 = 500.
            If t.Detail.BondPercentDeposit = True Then
                nBondAmount += (t.WriteAmount / 10) - t.ClrAmount + (t.Detail.BondFeeAmount - t.Detail.BondFeeCollected) + _
                               (t.Detail.SecondBondFeeAmount - t.Detail.SecondBondFeeCollected)
            Else
                nBondAmount += t.WriteAmount - t.ClrAmount + (t.Detail.BondFeeAmount - t.Detail.BondFeeCollected) + _
                               (t.Detail.SecondBondFeeAmount - t.Detail.SecondBondFeeCollected)
            End If
        Next
        Return nBondAmount
    End Function

    ''' <summary>
    ''' Spreads the payment in token 5 over the resident's bonds, oldest posted first, and posts one
    ''' bond payment per bond until the payment runs out.
    ''' </summary>
    Private Function ProcessResidentBonds(ByVal sTokens() As String) As String
        Dim resident As FinancialEntity = FindEntity(sTokens(4))
        Dim bondPayment As Integer = CInt(sTokens(5).Trim())
        Dim bondAmount As Integer
        Dim bondFee, feeAmount2 As Integer
        Dim bonds As New TransactionList
        If Not resident Is Nothing Then
            bonds.DBFind(True, _
                TransactionList.DBFindEnum.BondsByEntityID, _
                resident.EntityID)
            bonds.LoadDetailList()
            ' Sorting by DatePosted ascending makes the payment clear the oldest bonds first. The
            ' filter is removed after the loop.
            bonds.ActivateFilter(, "DatePosted ASC")
            For Each t As Transaction In bonds
                If bondPayment > 0 Then
                    ' The bond principal takes as much of the payment as it can. For example, a
                    ' payment of 1000 against 600 owed uses 600 and leaves 400.
                    If (t.WriteAmount - t.ClrAmount) <= bondPayment Then
                        bondAmount = t.WriteAmount - t.ClrAmount
                        bondPayment -= bondAmount
                    Else
                        bondAmount = bondPayment
                        bondPayment -= bondAmount
                    End If
                    ' Each fee is taken only when the whole unpaid fee fits in what is left.
                    ' Continuing the example, a fee of 100 leaves 300, and a second fee of 50
                    ' leaves 250. The posted amount is then 600 + 100 + 50 = 750.
                    If (t.Detail.BondFeeAmount - t.Detail.BondFeeCollected) <= bondPayment Then
                        bondFee = t.Detail.BondFeeAmount - t.Detail.BondFeeCollected
                        bondPayment -= bondFee
                    End If
                    If (t.Detail.SecondBondFeeAmount - t.Detail.SecondBondFeeCollected) <= bondPayment Then
                        feeAmount2 = t.Detail.SecondBondFeeAmount - t.Detail.SecondBondFeeCollected
                        bondPayment -= feeAmount2
                    End If
                    bondAmount += bondFee
                    bondAmount += feeAmount2
                    ' The payment is posted against the resident's primary bank account, with the
                    ' current time as both dates.
                    Transaction.BondPayment(t, Nothing, bondAmount, "Bond Payment through Commissary Phone System", _
                        DateNow(), DateNow(), resident.PrimaryBankAccountID, "")
                Else
                    ' Once the payment is used up, the remaining bonds are left untouched.
                    Exit For
                End If
            Next
            bonds.DeactivateFilter()
        End If


    End Function

    ''' <summary>
    ''' Returns True when the GTL VACI debit interface is off. When it is on, the inmate lookup must
    ''' return a response with a result code of 0 and a site number equal to the configured one.
    ''' Anything else gives False.
    ''' </summary>
    Private Function ProcessGTLVACIPurchaseAllowed(ByVal sTokens() As String) As String
        Dim resident As FinancialEntity = FindEntity(CStr(sTokens(4)))
        Dim result As Boolean = True

        If GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled Then
            Dim res As GTLVACIPhoneTime.GetInmateInfoResponse = _
                GTLVACIPhoneTime.GetInmateInfo(resident)

            If Not IsNothing(res) Then
                If res.GetInmateInfoResult = 0 Then
                    If res.SiteNumber = GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber Then
                        result = True
                    Else
                        result = False
                    End If
                Else
                    result = False
                End If
            Else
                result = False
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Binary-serializes obj and returns "length:base64". The length prefix records the size of the
    ''' array that GetBuffer returns.
    ''' </summary>
    Private Function SerializeBase64(ByVal obj As Object) As String
        Dim objMemoryStream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Dim objBinFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Dim intLength As Long = 0
        Dim objByteArray() As Byte

        objBinFormatter.Serialize(objMemoryStream, obj)
        intLength = objMemoryStream.Length
        ' GetBuffer returns the stream's own buffer without copying it. Its length is what the
        ' prefix records and what DeserializeBase64 reads back.
        objByteArray = objMemoryStream.GetBuffer
        Return (objByteArray.Length & ":" & System.Convert.ToBase64String(objByteArray, 0, objByteArray.Length))

    End Function

    ''' <summary>
    ''' Reverses SerializeBase64. The text before the first colon is the byte count, and the text
    ''' after it is the Base64 payload. Input without a colon makes Substring throw.
    ''' </summary>
    Private Function DeserializeBase64(ByVal sSerialized As String) As Object
        Dim nStartPos As Integer = sSerialized.IndexOf(":")
        Dim nLength As Integer = System.Convert.ToInt32(sSerialized.Substring(0, nStartPos))
        Dim objBytes() As Byte = System.Convert.FromBase64String(sSerialized.Substring(nStartPos + 1))

        ' Only the first nLength decoded bytes are exposed to the formatter.
        Dim ms As New System.IO.MemoryStream(objBytes, 0, nLength)
        Dim fmt As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Dim objRet As Object

        objRet = fmt.Deserialize(ms)
        Return objRet

    End Function

    ''' <summary>
    ''' Returns the same fifth GetTotals output that ProcessOrderItemKiosk uses as its cart total,
    ''' for the resident's preorders in the given sale fund.
    ''' </summary>
    Private Shared Function GetOrderTotal(ByVal Resident As FinancialEntity, ByVal SaleEntity As FinancialEntity) As Integer
        Dim preorders As New PreorderList
        Dim intQty As Integer
        preorders = Resident.GetPreorders(CInt(SaleEntity.EntityID))
        preorders.GetTotals(, , , , intQty)
        Return intQty
    End Function

    ''' <summary>
    ''' Returns the first entity that FindEntityList finds, or Nothing when the list is empty.
    ''' </summary>
    Private Function FindEntity(ByVal ResidentID As String) As FinancialEntity

        Dim ents As New FinancialEntityList
        ents = FindEntityList(ResidentID)
        If ents.Count > 0 Then
            Return ents(0)
        Else
            Return Nothing
        End If

    End Function

    Private Function FindEntityByGUID(ByVal ResidentGUID As String) As FinancialEntity
        Dim ents As New FinancialEntityList
        ' The GUID search is run with False as its first argument, unlike the other lookups here.
        ents.DBFind(False, FinancialEntityList.DBFindEnum.ByGUID, ResidentGUID)
        If ents.Count > 0 Then
            Return ents(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' UsePhoneOrderID decides whether the identifier is matched as a resident ID string or as a
    ''' phone order ID.
    ''' </summary>
    Private Function FindEntityList(ByVal ResidentID As String) As FinancialEntityList

        Dim ents As New FinancialEntityList

        If GlobalSettings.UserOptions.UsePhoneOrderID = False Then
            ents.DBFind(True, _
                FinancialEntityList.DBFindEnum.ResidentIDString, _
                ResidentID)
        Else
            ' In phone-order-ID mode, a null or empty identifier skips the query and returns an
            ' empty list.
            If Not ResidentID Is Nothing Then
                If ResidentID.Length > 0 Then
                    ents.DBFind(True, _
                        FinancialEntityList.DBFindEnum.ByPhoneOrderID, _
                        ResidentID)
                End If
            End If

        End If
        Return ents

    End Function

    ''' <summary>
    ''' Returns the first product with this order code, or Nothing.
    ''' </summary>
    Private Function FindProduct(ByVal OrderCode As String) As Product

        Dim avail As New ProductList
        avail.DBFind(True, ProductList.DBFindEnum.ByOrderCode, OrderCode)
        If avail.Count > 0 Then
            Return avail(0)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the first product from the order-code-and-onsite-item lookup, or Nothing.
    ''' </summary>
    Private Function FindProductByOrderCodeAndIsOnsiteItem(ByVal OrderCode As String) As Product

        Dim avail As New ProductList
        avail.DBFind(True, ProductList.DBFindEnum.LoadByProductOrderCodeAndIsOnsiteItem, OrderCode)
        If avail.Count > 0 Then
            Return avail(0)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Loads a smart card by billing one resident to another. Token 6 is the amount and token 7 the
    ''' GUID reference. The reply is "status;amount;guid", with 0 and an empty GUID when no
    ''' transaction is found.
    ''' </summary>
    Private Function ProcessLoadCard(ByVal sTokens() As String) As String
        Dim loadStatus As ISmartCard.LoadCardStatusEnum
        Dim SourceResident As FinancialEntity
        Dim TargetResident As FinancialEntity
        Dim trans As Transaction
        loadStatus = ISmartCard.LoadCardStatusEnum.Failure
        Dim res As String = CInt(loadStatus) & ";" & 0 & ";" & Guid.Empty.ToString()

        ' Billing runs only when this check passes. loadStatus is compared with NotAllowed
        ' afterward, so its value after this call matters.
        If SmartCardValidForLoad(sTokens, loadStatus, SourceResident, TargetResident) Then

            Try

                Dim nNSFAmount As Long = 0
                Dim nTransactionID As Integer = 0

                Dim existingTransactions As New TransactionList

                ' A transaction that already carries the kiosk's GUID is a repeat request. It is
                ' reused only when its ClrAmount equals the amount in token 6. Otherwise the
                ' status becomes GuidMisMatch and no new bill is made.
                existingTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, CStr(sTokens(7)))

                If existingTransactions.Count > 0 Then
                    Dim pendingTransaction As Transaction
                    pendingTransaction = existingTransactions.Item(0)
                    If pendingTransaction.ClrAmount <> sTokens(6) Then
                        loadStatus = ISmartCard.LoadCardStatusEnum.GuidMisMatch
                        EventLogEntry(Me.GetType(), "ProcessLoadCard: The GUID passed from the pod kiosk does " & _
                            "not match the information on transaction# " & pendingTransaction.TransactionID.ToString, EventLogType.Error)
                    Else
                        nTransactionID = pendingTransaction.TransactionID
                    End If
                Else
                    'Create the outbound transaction.
                    If loadStatus <> ISmartCard.LoadCardStatusEnum.NotAllowed Then
                        ' This creates a CardLoad bill from the source to the target resident,
                        ' drawn on the cash drawer's bank account and tagged with the GUID from
                        ' token 7, so a retry finds it above.
                        nTransactionID = CInt(SourceResident.BillInternal( _
                            Nothing, TargetResident, CLng(sTokens(6)), _
                            "Card funds loaded through the Pod Kiosks.", _
                            Transaction.BillTypeEnum.CardLoad, GlobalSettings.CashDrawer.BankAccountID, _
                            0, Date.Now(), Date.Now(), sTokens(7), 0, 0, 0, True, 0, True, False, 0, False, _
                            False, False, Nothing, "", False, Nothing, "", "", 0, 0, _
                            nNSFAmount, Nothing, "", 0, "", True))
                    End If
                End If


                If nTransactionID <> 0 Then
                    Dim newTrans As New TransactionList
                    ' The transaction is reread by ID so the reply carries its stored ClrAmount
                    ' and GUID reference.
                    newTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, nTransactionID)
                    If newTrans.Count > 0 Then
                        'Success.
                        trans = newTrans.Item(0)
                        loadStatus = ISmartCard.LoadCardStatusEnum.Success
                        EventLogEntry(Me.GetType(), "ProcessLoadCard: Card Load successful with GUID " & trans.GUIDReference(), EventLogType.Information)
                    Else
                        If loadStatus <> ISmartCard.LoadCardStatusEnum.GuidMisMatch Then
                            loadStatus = ISmartCard.LoadCardStatusEnum.Failure
                            EventLogEntry(Me.GetType(), "ProcessLoadCard: Could not find transaction for ID " & _
                                nTransactionID.ToString, EventLogType.Error)
                        End If
                    End If
                Else
                    EventLogEntry(Me.GetType(), "Smart Card not valid for load", EventLogType.Error)
                End If
            Catch ex As NSFException
                loadStatus = ISmartCard.LoadCardStatusEnum.NSF
                EventLogEntry(Me.GetType(), "ProcessLoadCard: Resident " & SourceResident.DisplayNameID() & _
                    " does not have enough funds to cover the transaction.", EventLogType.Information)
            Catch ex As Exception
                loadStatus = ISmartCard.LoadCardStatusEnum.Failure
                EventLogEntry(Me.GetType(), "ProcessLoadCard: " & ex.ToString, EventLogType.Error)
            End Try
        Else
            EventLogEntry(Me.GetType(), "Smart Card not valid for load", EventLogType.Error)
        End If

        res = CInt(loadStatus) & ";"
        ' A status of GuidMisMatch or Failure leaves trans as Nothing, so the reply carries 0 and
        ' an empty GUID.
        If Not trans Is Nothing Then
            res = CInt(loadStatus) & ";" & _
                trans.ClrAmount & ";" & _
                trans.GUIDReference.ToString
        Else
            res = CInt(loadStatus) & ";" & _
                0 & ";" & _
                Guid.Empty.ToString("D")
        End If
        Return (res)
    End Function

    ''' <summary>
    ''' Marks a card load confirmed when token 4 is the GUID of a CardLoad bill whose secondary
    ''' entity is the smart card fund. Every failed check throws, is logged, and replies "False".
    ''' </summary>
    Private Function ProcessConfirmLoadCard(ByVal sTokens() As String) As String
        Dim res As String = "False"
        Try
            Dim strTransactionGuid As String = sTokens(4)
            ' Parsing first rejects malformed GUIDs. The lookup then uses the "N" form, which is
            ' 32 hex digits without hyphens, matching how GUID references are stored elsewhere in
            ' this file.
            Dim transactionGuid As New Guid(strTransactionGuid)
            Dim trans As Transaction
            Dim transf As New TransactionList
            Dim SmartCardFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.SmartCardFundID)
            If SmartCardFund Is Nothing Then
                Throw New Exception("Unable to find SmartCardFund.")
            End If
            transf.DBFind(True, _
                TransactionList.DBFindEnum.TransactionByGUIDReference, _
                transactionGuid.ToString("N"))
            If transf.Count = 0 Then
                'Cannot find the transaction.
                Throw New Exception("Unable to locate transaction.")
            Else
                trans = transf.Item(0)
                If trans.SecEntityID <> SmartCardFund.EntityID Then
                    Throw New Exception("The transaction does not match up with our Smart Card fund.")
                Else
                    If trans.Type = Transaction.TransactionType.Bill AndAlso trans.BillType = Transaction.BillTypeEnum.CardLoad Then
                        'Found the transaction, make sure it is bill type Load Card.
                        'Now find the detail record.
                        Dim details As New TransactionDetailList
                        details.DBFind(True, _
                                       TransactionDetailList.DBFindEnum.ByTransactionID, _
                                       trans.TransactionID)
                        If details.Count = 0 Then
                            'Cant find the detail.
                            Throw New Exception("Could not find the transaction detail.")
                        Else
                            ' Only the first detail record is confirmed and saved.
                            Dim detail As TransactionDetail = details.Item(0)
                            detail.IsConfirmed = True
                            detail.DBUpdate()
                            res = "True"
                        End If
                    Else
                        Throw New Exception("The transaction is not a Load Card bill type.")
                    End If
                End If
            End If
        Catch ex As Exception
            res = "False"
            EventLogEntry(Me.GetType(), "ProcessConfirmLoadCard: TransactionGUID " & sTokens(4) & vbNewLine & ex.ToString, EventLogType.Error)
        End Try
        Return res

    End Function

    ''' <summary>
    ''' Phone ordering needs both the global setting and no ordering block on the resident in token
    ''' 4.
    ''' </summary>
    Private Function ProcessPhoneOrderingEnabled(ByVal sTokens() As String) As String
        Dim Result As String = "True"

        Dim orderingEnabled As Boolean = False

        If GlobalSettings.UserOptions.PhoneCommissaryOrderingEnabled() Then
            orderingEnabled = Not IsOrderingBlocked(sTokens(4))
            If orderingEnabled Then
                Result = "True"
            Else
                Result = "False"
            End If
        Else
            Result = "False"
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Unlike the phone check, kiosk ordering depends only on the resident's ordering block.
    ''' </summary>
    Private Function ProcessKioskOrderingEnabled(ByVal sTokens() As String) As String
        Dim Result As String = "True"
        Dim orderingEnabled As Boolean = Not IsOrderingBlocked(sTokens(4))
        If orderingEnabled Then
            Result = "True"
        Else
            Result = "False"
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Bills the resident whose GUID is in token 4 into the timed product fund. Token 5 is the
    ''' amount, token 6 is passed on to BillInternal, and token 7 is an optional bill GUID. The
    ''' reply is "code;guid". A missing fund or resident throws out of this method.
    ''' </summary>
    Private Function ProcessGoldPassBill(ByVal sTokens() As String)
        Dim result As GoldPassBillResultCodes = GoldPassBillResultCodes.Failure

        Dim timedProductFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.TimedProductFundID)
        If timedProductFund Is Nothing Then Throw New Exception("No Timed Product Fund Specified")

        Dim residents As New FinancialEntityList
        residents.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4))

        If residents.Count = 0 Then Throw New Exception("Could not find resident with ID " & sTokens(4))
        Dim resident As FinancialEntity = residents(0)

        Dim billGuid As Guid = Guid.Empty
        ' An unparseable GUID is only logged. guidRef then stays empty, so no duplicate check
        ' runs.
        If sTokens.Length > 7 Then
            Try
                billGuid = New Guid(sTokens(7))
            Catch ex As Exception
                EventLogEntry(Me.GetType(), "Failed to parse gold pass bill guid: " & sTokens(7), EventLogType.Error)
            End Try
        End If

        Dim guidRef As String = String.Empty
        If Not billGuid.Equals(Guid.Empty) Then guidRef = billGuid.ToString("N")

        Dim transID As Integer
        Dim alreadyBilled As Boolean = False
        If Not guidRef Is Nothing AndAlso guidRef.Length > 0 Then
            Dim bills As New TransactionList
            bills.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, guidRef)
            ' A transaction already carrying this GUID counts as Success and is returned without
            ' billing again.
            If bills.Count > 0 Then
                transID = bills(0).TransactionID
                alreadyBilled = True
            End If
        End If

        If alreadyBilled Then
            result = GoldPassBillResultCodes.Success
        Else
            Try
                ' The bill and its FinancialInterface confirmation record are written inside one
                ' joined database transaction, so they commit together.
                Globals.GlobalSettings.Database.JoinTransaction()
                transID = CInt(resident.BillInternal(Nothing, timedProductFund, CLng(sTokens(5)), _
                                                   sTokens(6), 0, GlobalSettings.CashDrawer.BankAccountID, _
                                                   0, System.DateTime.Now(), System.DateTime.Now(), guidRef, _
                                                   0, 0, 0, True, 0, False, False, Nothing, 0))
                If transID > 0 Then
                    Dim fi As New FinancialInterface
                    fi.TransactionID = transID
                    fi.EntityID = CInt(resident.EntityID)
                    fi.Type = FinancialInterface.FinancialInterfaceTypes.GoldPassBillConfirmation
                    fi.DBNew()
                    result = GoldPassBillResultCodes.Success
                    Globals.GlobalSettings.Database.CommitTransaction()
                Else
                    EventLogEntry(Me.GetType, "Gold Pass Bill TransID was zero.  Not creating financial interface. GoldPass ID is " & guidRef, EventLogType.Warning)
                    result = GoldPassBillResultCodes.Failure
                End If
            Catch nsfEx As NSFException
                ' An insufficient-funds failure commits the joined transaction instead of rolling
                ' it back, and replies InsufficientBalance with no GUID.
                Globals.GlobalSettings.Database.CommitTransaction()
                result = GoldPassBillResultCodes.InsufficientBalance
            Catch ex As Exception
                Globals.GlobalSettings.Database.RollbackTransaction()
                EventLogEntry(Me.GetType(), "Failed to process Timed Purchase for bill: " & billGuid.ToString() & vbNewLine & ex.Message, EventLogType.Error)
                result = GoldPassBillResultCodes.Failure
            End Try
        End If

        Dim trans As New TransactionList
        Dim resultTrans As Transaction = Nothing
        If result = GoldPassBillResultCodes.Success Then
            ' Only Success rereads the bill, to get the GUID reference that follows the code in
            ' the reply.
            trans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, transID)
            If trans.Count > 0 Then resultTrans = trans(0)
        End If

        Dim res As String = result.ToString("D") & ";"
        If Not resultTrans Is Nothing Then res += resultTrans.GUIDReference()

        Return res
    End Function

End Class
