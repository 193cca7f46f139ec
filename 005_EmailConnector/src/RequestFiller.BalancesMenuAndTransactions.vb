' Answers account requests for one resident. Each function takes the request's token array, finds
' the resident from sTokens(4), reads balances, orders, products, debts or transaction history
' through the libLockdown lists, and returns the reply as a string. The resident is found through
' FindEntity, or by a GUID lookup for restricted items. Options and fund lookups come from
' GlobalSettings.UserOptions and GlobalSettings.SiteFunds. Multi-part replies join their fields
' with ';' and pack lists, strings and DataSets with SerializeBase64, so the receiver must split
' on ';' before decoding each part. Integer results reach the caller through implicit conversion
' to String.
#Region "Imports"
Imports System.Reflection
Imports System.Text
Imports clDatabase
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.modMisc
#End Region
Partial Public Class RequestFiller

    ''' <summary>
    ''' Authorizes a card charge of the requested amount plus a convenience fee against the gift
    ''' card fund, but only after that fund is found and the resident passes an OFAC check. The
    ''' reply is the Integer result converted to String: whatever CCAuthorizeWSPhone returns, or 4
    ''' on any failure caught here.
    ''' </summary>
    Private Function ProcessChargeResidentCard(ByVal sTokens() As String) As String

        ' Charge Resident Card
        ' 12 = [TransType]
        ' sTokens(4) = [CardEntityGUID]
        ' sTokens(5) = [RequestGUID]
        ' sTokens(6) = [Amount]
        ' sTokens(7) = [GiftCard]

        'Adding processing fee to the order total.
        Dim _Amount As Integer = sTokens(6)
        Dim _ConvenienceFee As Integer = CreditCard.GetConvenienceFee(_Amount)
        ' The fee is charged on top of the amount. If GetConvenienceFee returns 50 for an Amount
        ' of 1000, TotalWOrderAndFee is 1050 while nOrderTotal stays 1000.
        Dim _TotalAmount As Integer = _Amount + _ConvenienceFee

        Dim celld As FinancialEntity = FindEntity(sTokens(4))

        ' Like the Amount conversion above, these conversions run before the Try. A malformed GUID
        ' in sTokens(5) or a non-Boolean sTokens(7) therefore throws to the caller instead of
        ' producing result 4.
        Dim _RequestGUID As System.Guid = New System.Guid(sTokens(5))
        Dim _Result As Integer
        Dim BuyGiftCard As Boolean = sTokens(7)

        Try
            'Unique check of GiftCardFund
            Dim GiftCardFundList = New FinancialEntityList
            ' The fund comes from the configured GiftCardEntityID. It is passed as FundEntity both
            ' when the resident buys a gift card and when the resident is charged directly.
            GiftCardFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.GiftCardEntityID(""))

            If GiftCardFundList.Count > 0 Then
                Dim GiftCardFund As FinancialEntity = GiftCardFundList(0)

                Dim SourceType As CCService.SourceTypes

                ' The gift card flag from sTokens(7) picks the source type and is also passed on
                ' as GiftCard.
                If BuyGiftCard Then
                    SourceType = CCService.SourceTypes.eGiftCardBuy
                Else
                    SourceType = CCService.SourceTypes.eChargeResidentCard
                End If

                Dim DepositorDetails As New libLockdown.DepositorDetails
                DepositorDetails.DOB = celld.Birthday
                DepositorDetails.SSN = celld.SocialSecurityID

                ' Birthday and SSN are sent along with the name and GUID reference. The card is
                ' authorized only when OFACCheckPassed is true.
                Dim ResidentOfacCheck As New OFACCheck(celld.FirstName, celld.LastName, DepositorDetails, celld.GUIDRef)
                If ResidentOfacCheck.OFACCheckPassed Then
                    Dim ContactList As libLockdown.ContactList = New libLockdown.ContactList()
                    ' Only the first contact of type 1 is used. Without one, the address is the
                    ' configured IVR prefix alone and the ZIP is empty; with one, the street is
                    ' appended after " : ".
                    ContactList.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityIDAndType, celld.EntityID, 1)
                    Dim ResidentAddress = GlobalSettings.UserOptions.IVRResidentCreditCardAddress("")
                    Dim ResidentZip As String = ""

                    Dim _Contact = If(ContactList.Count > 0, ContactList(0), Nothing)
                    If _Contact IsNot Nothing Then
                        ResidentAddress = ResidentAddress & " : " & _Contact.HomeStreet
                        ResidentZip = _Contact.HomeZIP
                    End If


                    Dim DemoMode As Boolean = GlobalSettings.UserOptions.CreditCardDemoMode("")

                    ' nOrderTotal gets the bare amount and the fee is passed separately, so the
                    ' authorizer receives both parts along with their sum. OldPrimaryEntityBalance
                    ' is passed as 0.
                    _Result = CreditCard.CCAuthorizeWSPhone(DemoMode:=DemoMode, UserID:=celld, nOrderTotal:=_Amount, ConvenienceFee:=_ConvenienceFee, TotalWOrderAndFee:=_TotalAmount, RequestGUID:=_RequestGUID, FundEntity:=GiftCardFund, GiftCard:=BuyGiftCard, FSourceTypeID:=SourceType, ResidentName:=celld.Name, OldPrimaryEntityBalance:=0, ResidentAddress:=ResidentAddress, ResidentZip:=ResidentZip)

                Else
                    EventLogEntry(Me.GetType, "OFAC Check Failed: " & ResidentOfacCheck.StatusMessage, EventLogType.Error)
                    ' 4 is the result for every failure path in this function: a failed OFAC
                    ' check, a missing gift card fund, or any exception inside the Try.
                    _Result = 4
                End If
            Else
                EventLogEntry(Me.GetType, "Missing Gift Card Fund!", EventLogType.Error)
                _Result = 4
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Error Processing Card: " & ex.ToString(), EventLogType.Error)
            _Result = 4
        End Try

        Return _Result

    End Function

    ''' <summary>
    ''' Returns the UserOptions property whose name equals sTokens(4), read by reflection with one
    ''' argument named ControlName set to "". A name that matches no property yields "".
    ''' </summary>
    Private Function ProcessGetRegistrySetting(ByVal sTokens() As String) As String

        'Get Registry Setting
        '18
        'ControlName
        Dim RegistrySetting As String = ""
        Dim ParameterNames(0) As String
        Dim ParameterValues(0) As String
        Dim ParameterModifiers(0) As ParameterModifier

        ParameterValues(0) = ""
        ParameterNames(0) = "ControlName"
        ParameterModifiers(0) = New ParameterModifier(1)

        Dim PropertyList() As PropertyInfo = GlobalSettings.UserOptions.GetType().GetProperties()

        ' Checking the name against GetProperties first keeps InvokeMember from being called with
        ' a name UserOptions does not have, which would throw.
        For Each PropertyInfo As PropertyInfo In PropertyList

            If PropertyInfo.Name = sTokens(4) Then
                ' The call passes one named argument, so it binds to a property that takes a
                ' parameter called ControlName, as the other UserOptions reads with ("") do.
                RegistrySetting = GlobalSettings.UserOptions.GetType().InvokeMember(sTokens(4), BindingFlags.GetProperty, Nothing, GlobalSettings.UserOptions, ParameterValues, ParameterModifiers, Nothing, ParameterNames)
            End If

        Next PropertyInfo

        Return RegistrySetting.ToString()
    End Function

    ''' <summary>
    ''' Spendable balance is the primary account balance minus the total GetOrderTotal reports
    ''' against the default sale fund. For example, a balance of 5000 with 1200 ordered returns
    ''' "3800".
    ''' </summary>
    Private Function ProcessGetSpendableBalance(ByVal sTokens() As String) As String
        Dim sbalance As StringBuilder
        Dim celld As FinancialEntity = FindEntity(sTokens(4))
        Dim fesiteops As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))

        'get orders
        Dim norderTotal As Integer


        norderTotal = GetOrderTotal(celld, fesiteops)

        sbalance = New StringBuilder()
        Return celld.GetPrimaryAccountBalance() - norderTotal
    End Function

    ''' <summary>
    ''' Computes the spendable balance, then also holds back the phone card fund's
    ''' MinDiscretionaryBalance. A balance of 5000, 1200 ordered and a minimum of 500 return "3300".
    ''' </summary>
    Private Function ProcessGetSpendablePhoneBalance(ByVal sTokens() As String) As String
        Dim sbalance As StringBuilder
        Dim celld As FinancialEntity = FindEntity(sTokens(4))
        Dim fesiteops As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))
        Dim phoneCardFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund(""))
        Dim PhoneCardFundInfo As Integer

        'get orders
        Dim norderTotal As Integer

        norderTotal = GetOrderTotal(celld, fesiteops)

        ' If the configured phone card fund is not among the site funds, PhoneCardFundInfo stays 0
        ' and nothing extra is held back.
        If Not phoneCardFund Is Nothing Then
            PhoneCardFundInfo = phoneCardFund.MinDiscretionaryBalance
        End If

        sbalance = New StringBuilder()
        Return celld.GetPrimaryAccountBalance() - norderTotal - PhoneCardFundInfo
    End Function

    ''' <summary>
    ''' Returns the raw primary balance, with no deduction for open orders.
    ''' </summary>
    Private Function ProcessGetActualBalance(ByVal sTokens() As String) As String
        Dim celld As FinancialEntity = FindEntity(sTokens(4))

        Return celld.GetPrimaryAccountBalance()
    End Function

    ''' <summary>
    ''' Replies "count;base64". The count is the item total from GetTotals, and the Base64 part is a
    ''' DataSet of the resident's preorders at the default sale fund, sorted by order code.
    ''' </summary>
    Private Function ProcessGetCurrentOrder(ByVal stokens() As String) As String
        'get current order
        '4
        'entityname
        Dim celld As FinancialEntity = FindEntity(stokens(4))
        Dim tpreorder As New PreorderList
        Dim preorderItem As Preorder
        Dim dsorders As DataSet
        Dim sbresponse As StringBuilder
        Dim plist As New libLockdown.PreorderList
        Dim liznumberofitems As Integer


        plist = celld.GetPreorders(GlobalSettings.UserOptions.DefaultSaleEntityID(""))

        'filter orders by list here!!
        If GlobalSettings.UserOptions.SendOnsiteProductsToKiosk("") Then
            plist.CopyInto(tpreorder.BaseDataset, "", DataViewRowState.CurrentRows)
        Else
            'filter
            Dim oProductlist As New libLockdown.ProductList
            oProductlist.DBFind(True, ProductList.DBFindEnum.NotOnsiteProducts)

            plist.CopyInto(tpreorder.BaseDataset, "ProductID IN " & oProductlist.MakeListString())
        End If

        ' The item count in the reply comes from the last argument here; nothing else in this
        ' function assigns it.
        tpreorder.GetTotals("", 0, 0, 0, liznumberofitems)

        ' Copying the order code into HandheldLineID lets the next line sort the preorders by
        ' order code.
        For Each preorderItem In tpreorder
            preorderItem.HandheldLineID = preorderItem.ProductOrderCode
        Next
        tpreorder.ActivateFilter(, "HandheldLineID ASC")

        dsorders = New DataSet
        dsorders.Tables.Add(New DataTable("Orders"))
        dsorders.Tables("Orders").Columns.Add(New DataColumn("ProductCode", GetType(System.String)))
        dsorders.Tables("Orders").Columns.Add(New DataColumn("ProductDescription", GetType(System.String)))
        dsorders.Tables("Orders").Columns.Add(New DataColumn("Qty", GetType(System.Int32)))

        ' Rows follow that sorted order, and their descriptions come from GetPhoneticDescription.
        For Each preorderItem In tpreorder
            Dim rowProduct As DataRow
            rowProduct = dsorders.Tables("Orders").NewRow()
            rowProduct("ProductCode") = preorderItem.ProductOrderCode
            rowProduct("ProductDescription") = preorderItem.Product.GetPhoneticDescription()
            rowProduct("Qty") = preorderItem.Quantity
            dsorders.Tables("Orders").Rows.Add(rowProduct)
        Next

        sbresponse = New StringBuilder
        sbresponse.Append(liznumberofitems)
        sbresponse.Append(";")
        sbresponse.Append(SerializeBase64(dsorders))
        Return sbresponse.ToString()
    End Function

    ''' <summary>
    ''' Replies with the Base64 of a comma-terminated list of order codes that the resident, found
    ''' by GUID in sTokens(4), cannot order, for example "A12,B07,".
    ''' </summary>
    Private Function ProcessGetRestrictedItems(ByVal sTokens() As String) As String
        Dim fl As New FinancialEntityList

        Dim sbResponse As New StringBuilder()
        fl.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4))

        Dim resident As FinancialEntity = fl(0)

        ' Indigence is first taken as of now, then passed through the check's IsResidentIndigent
        ' before restrictions are matched.
        Dim indigent As Boolean = resident.IsIndigent(modMisc.DateNow)

        Dim products As New ProductList()
        products.DBFind(True, ProductList.DBFindEnum.All)
        ' Residents allowed web orders get a check on each product. Otherwise the Else branch
        ' lists every product, active or not.
        If resident.IsAllowed(FinancialEntity.RestrictableTasks.WebOrders, Nothing, indigent) Then
            Dim resCheck As New RestrictionCheck(RestrictionCheck.RCheckTypeEnum.IsKiosk)
            Dim resCustPrices As ProductPriceList = GlobalSettings.GetCustomerPrices(0)
            resCheck.InvoiceDetails = New InvoiceDetailList
            resCheck.Resident = resident

            indigent = resCheck.IsResidentIndigent(indigent)

            ' Restrictions are matched for this resident and indigence, then narrowed to the
            ' resident's entity ID, before any product is checked.
            Dim rstall As RestrictionList = resCheck.RestrictionMatches(resident, indigent)
            resCheck.FilterByRestrictionListAndResident(rstall, resident.EntityID)

            Dim avail As Boolean
            Dim setQtyResponse As SetQuantityResponse

            For Each p As Product In products
                If p.IsActive Then
                    setQtyResponse = New SetQuantityResponse()
                    Dim CustomerPrice As ProductPrice = resCustPrices.Find(ProductPriceList.FindEnum.ByProductID, p.ProductID)
                    ' Each active product is checked at quantity 1 with its customer price. Only
                    ' the response type decides whether its code is listed.
                    avail = resCheck.Check(p, CustomerPrice, 1, setQtyResponse, indigent)
                    ' The listed types are restriction limit, commissary blocked and out of stock;
                    ' any other response leaves the product orderable.
                    If (setQtyResponse.Type = SetQuantityResponse.SetQuantityResponseType.RestrictionLimit _
                        OrElse setQtyResponse.Type = SetQuantityResponse.SetQuantityResponseType.RestrictionLimit _
                        OrElse setQtyResponse.Type = SetQuantityResponse.SetQuantityResponseType.RestrictionLimit _
                        OrElse setQtyResponse.Type = SetQuantityResponse.SetQuantityResponseType.RestrictionLimit _
                        OrElse setQtyResponse.Type = SetQuantityResponse.SetQuantityResponseType.CommissaryBlocked) _
                        OrElse (setQtyResponse.Type = SetQuantityResponse.SetQuantityResponseType.OutOfStock) Then

                        sbResponse.Append(String.Format("{0},", p.OrderCode))
                    End If
                End If
            Next
        Else
            For Each p As Product In products
                sbResponse.Append(String.Format("{0},", p.OrderCode))
            Next
        End If

        Return SerializeBase64(sbResponse.ToString())
    End Function

    ''' <summary>
    ''' Replies with a Base64 DataSet of ProductCode, ProductDescription and Price rows for products
    ''' whose resident price entry is active. Unlike the current-order reply, it has no count
    ''' prefix.
    ''' </summary>
    Private Function ProcessGetMenu(ByVal sTokens() As String) As String
        Dim fe As FinancialEntity = FindEntity(sTokens(4))
        Dim prices As ProductPriceList = fe.GetResidentPrices()
        Dim dsProducts As New DataSet()

        dsProducts.Tables.Add(New DataTable("Products"))
        dsProducts.Tables("Products").Columns.Add("ProductCode")
        dsProducts.Tables("Products").Columns.Add("ProductDescription")
        dsProducts.Tables("Products").Columns.Add("Price")

        Dim p As Product
        Dim pl As New ProductList
        ' The product set follows the same SendOnsiteProductsToKiosk option as the current-order
        ' filter: either all active products or only non-onsite ones.
        If GlobalSettings.UserOptions.SendOnsiteProductsToKiosk("") Then
            pl.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        Else
            pl.DBFind(True, ProductList.DBFindEnum.NotOnsiteProducts, 0)
        End If
        Dim pc As ProductPrice
        For Each p In pl
            pc = prices.Find(ProductPriceList.FindEnum.ByProductID, p.ProductID)
            If pc.IsActive Then
                Dim tmpRow As DataRow = dsProducts.Tables("Products").NewRow()
                tmpRow("ProductCode") = p.OrderCode
                tmpRow("ProductDescription") = p.GetPhoneticDescription()
                ' Price is taken from the resident's list returned by GetResidentPrices.
                tmpRow("Price") = pc.ResidentPrice
                dsProducts.Tables("Products").Rows.Add(tmpRow)
            End If
        Next

        Return SerializeBase64(dsProducts)
    End Function

    ''' <summary>
    ''' Replies with a Base64 list of "DisplayName amount ;;" strings, in name order, one for each
    ''' entity to which the resident owes unpaid, unvoided bills.
    ''' </summary>
    Public Function ProcessGetDebt(ByVal sTokens() As String) As String
        Dim tposter As FinancialEntity = FindEntity(sTokens(4))
        Dim EList As New FinancialEntityList
        Dim trans As New TransactionList
        Dim receiver As FinancialEntity
        Dim debttotal As Integer
        Dim display As String = ""
        Dim DebtList As New ArrayList

        ' Transactions not cleared by the secondary are loaded once. The loop then refilters this
        ' same list for each receiver instead of querying again.
        trans.DBFind(True, TransactionList.DBFindEnum.FindByNotClearedBySecondary, tposter.EntityID)
        EList.DBFind(True, FinancialEntityList.DBFindEnum.All)
        EList.ActivateFilter(, "Name ASC")

        For Each receiver In EList
            ' Keeps unvoided bills where the resident is primary and this receiver is secondary,
            ' and which are not fully cleared. Bills of 1000 with 400 cleared and 500 with none
            ' cleared give a debt of 1100.
            trans.ActivateFilter("PrimaryEntityID = " & tposter.EntityID & " AND SecEntityID = " & receiver.EntityID & " AND TransactionType = " & CLng(Transaction.TransactionType.Bill).ToString & " AND WriteAmount > ClrAmount AND IsVoided = 0")
            debttotal = 0
            For Each tran As Transaction In trans
                debttotal = debttotal + (tran.WriteAmount - tran.ClrAmount)
            Next

            If debttotal > 0 Then
                display = display & receiver.DisplayName & " " & modGeneral.MoneyFormat(debttotal) & " ;;"
                DebtList.Add(display)
            End If
            ' Resetting display keeps each list entry to one receiver, and the filter is cleared
            ' before the next receiver's filter is applied.
            display = ""
            trans.DeactivateFilter()
        Next

        Dim sbresponse As New StringBuilder()
        sbresponse.Append(SerializeBase64(DebtList))
        Return sbresponse.ToString()
    End Function

    Public Function ProcessGetVersion(ByVal sTokens() As String) As String
        Dim sbresponse As New StringBuilder()
        ' The reply is the Base64 of _PhoneConnectorVersion alone.
        sbresponse.Append(SerializeBase64(_PhoneConnectorVersion))
        Return sbresponse.ToString()
    End Function

    ''' <summary>
    ''' Returns history without the bond-only restriction.
    ''' </summary>
    Public Function ProcessGetTransactions(ByVal sTokens() As String) As String
        Return ProcessGetTransactions(sTokens, False)
    End Function

    ''' <summary>
    ''' Replies "lastID;base64": up to 10 non-voided transactions found by DBFindTop with
    ''' sTokens(5), each rendered as a " ;; "-separated line. lastID is the TransactionID of the
    ''' last one included, or 0 when none is included.
    ''' </summary>
    Public Function ProcessGetTransactions(ByVal sTokens() As String, ByVal OnlyBonds As Boolean) As String
        Dim ent2 As FinancialEntity = FindEntity(sTokens(4))
        Dim trans2 As New TransactionList
        Dim trant2 As Transaction
        Dim flag2 As Boolean = True
        Dim display2 As String
        Dim tlisttype As String
        Dim LastTransactionID As Integer = 0
        Dim TransList As New ArrayList
        Dim sbresponse As StringBuilder

        trans2.DBFindTop(True, TransactionList.DBFindEnum.FindByPrimaryIDNotVoided, CInt(ent2.EntityID), 10, sTokens(5))
        If trans2.Count > 0 Then
            For Each trant2 In trans2
                display2 = String.Empty
                ' A bill is hidden when the resident is not primary and the bill is a deposit or
                ' external order payment; with OnlyBonds, only BondPayback bills pass.
                ' ReverseCCRefund is always hidden, and every other type is shown only when
                ' OnlyBonds is False.
                Select Case trant2.Type
                    Case Transaction.TransactionType.Bill
                        If trant2.PrimaryEntityID <> ent2.EntityID And trant2.Type = Transaction.TransactionType.Bill And (trant2.BillType = Transaction.BillTypeEnum.Deposit Or trant2.BillType = Transaction.BillTypeEnum.ExternalOrderPayment) Then
                            flag2 = False
                        ElseIf OnlyBonds AndAlso trant2.Type = Transaction.TransactionType.Bill AndAlso trant2.BillType = Transaction.BillTypeEnum.BondPayback Then
                            flag2 = True
                        ElseIf OnlyBonds AndAlso (trant2.Type <> Transaction.TransactionType.Bill OrElse trant2.Type = Transaction.TransactionType.Bill AndAlso trant2.BillType <> Transaction.BillTypeEnum.BondPayback) Then
                            flag2 = False
                        ElseIf Not OnlyBonds Then
                            flag2 = True
                        End If
                    Case Transaction.TransactionType.ReverseCCRefund
                        flag2 = False
                    Case Transaction.TransactionType.ExternalOrderPayment
                        flag2 = Not OnlyBonds
                    Case Else
                        If OnlyBonds Then
                            flag2 = False
                        Else
                            flag2 = True
                        End If
                End Select

                If flag2 Then
                    ' tlisttype is assigned only through this call and is used in the lines built
                    ' below.
                    trant2.DisplayTypeString(ent2, tlisttype)

                    If trant2.Type = Transaction.TransactionType.Bill Then
                        Dim balance As String
                        ' A bill of 1000 with 250 cleared gets " ;; Not paid off ; " followed by
                        ' MoneyFormat(750) and " remaining ". A fully cleared bill gets " ;; Paid
                        ' off ".
                        If trant2.WriteAmount = trant2.ClrAmount Then
                            balance = " ;; " & "Paid off "
                        Else
                            balance = " ;; " & "Not paid off ; " & MoneyFormat(trant2.WriteAmount - trant2.ClrAmount) & " remaining "
                        End If

                        ' Bond paybacks name the secondary entity, looked up by SecEntityID, in
                        ' place of the transaction comment.
                        If trant2.BillType = Transaction.BillTypeEnum.BondPayback Then ' bond payment
                            Dim bl As New FinancialEntityList
                            bl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, trant2.SecEntityID)
                            display2 = trant2.DatePosted.ToLongDateString() & " ;; " & tlisttype & " ;; " & trant2.DisplayAdjustAmount(ent2) & " ;; " & " Bond Payment to " & bl(0).DisplayName & balance
                        Else
                            display2 = trant2.DatePosted.ToLongDateString() & " ;; " & tlisttype & " ;; " & trant2.DisplayAdjustAmount(ent2) & " ;; " & trant2.DisplayComment(ent2.EntityID) & balance
                        End If
                    ElseIf trant2.Type = Transaction.TransactionType.LockdownRefund Then
                        ' A refund marked BondPayback leaves display2 empty, and that empty string
                        ' is still added to the list.
                        If trant2.BillType <> Transaction.BillTypeEnum.BondPayback Then 'no bond paybacks should be avaiable here
                            Dim pay As New TransactionList
                            Dim comment As String
                            ' The comment comes from the first transaction sharing this
                            ' OrigTransactionID. If there is none, comment stays Nothing and the
                            ' line ends at "Payment for: ".
                            pay.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionID, trant2.OrigTransactionID)
                            If pay.Count > 0 Then
                                comment = pay(0).DisplayComment(ent2.EntityID)
                            End If
                            display2 = trant2.DatePosted.ToLongDateString() & " ;; " & tlisttype & " ;; " & trant2.DisplayAdjustAmount(ent2) & " ;; " & "Payment for: " & comment
                        End If
                    ElseIf trant2.Type = Transaction.TransactionType.Deposit Then
                        ' Deposit lines get the comment only when their cash drawer is found and
                        ' is not a kiosk.
                        Dim CashDrawers As New CashDrawerList
                        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, trant2.CashDrawerID)
                        display2 = trant2.DatePosted.ToLongDateString() & " ;; " & tlisttype & " ;; " & trant2.DisplayAdjustAmount(ent2)
                        If CashDrawers.Count > 0 Then
                            If Not CashDrawers(0).IsKiosk Then display2 &= " ;; " & trant2.DisplayComment(ent2.EntityID)
                        End If
                    Else
                        If trant2.BillType = Transaction.BillTypeEnum.BondPayback Then 'bond payment
                            Dim bl As New FinancialEntityList
                            bl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, trant2.SecEntityID)
                            display2 = trant2.DatePosted.ToLongDateString() & " ;; " & tlisttype & " ;; " & trant2.DisplayAdjustAmount(ent2) & " ;; " & " Bond Payment to " & bl(0).DisplayName
                        Else
                            display2 = trant2.DatePosted.ToLongDateString() & " ;; " & tlisttype & " ;; " & trant2.DisplayAdjustAmount(ent2) & " ;; " & trant2.DisplayComment(ent2.EntityID)
                        End If
                    End If
                    TransList.Add(display2)
                    LastTransactionID = trant2.TransactionID
                End If
            Next
        End If

        sbresponse = New StringBuilder
        sbresponse.Append(LastTransactionID)
        sbresponse.Append(";")
        sbresponse.Append(SerializeBase64(TransList))
        Return sbresponse.ToString()
    End Function

    ''' <summary>
    ''' Replies "lastID;base64 json;base64 debts;balance;bondsTotal". sTokens(6) chooses between the
    ''' last 30 days and the full history.
    ''' </summary>
    Private Function ProcessGetTransactionsKiosk(ByVal sTokens() As String) As String

        Dim ent2 As FinancialEntity = FindEntity(sTokens(4))
        Dim lLoadAll As Boolean = sTokens(6)
        Dim trans2 As New TransactionList
        Dim trant2 As Transaction
        Dim flag2 As Boolean = True
        Dim JsonTrans As New StringBuilder
        Dim LastTransactionID As Integer = 0
        Dim Balance As Integer
        Dim DebtList = String.Empty
        Dim cl As New CashDrawerList

        JsonTrans.Append("[")

        If Not lLoadAll Then
            ' The window starts at midnight 30 days before today, not 30 times 24 hours before
            ' now, and ends now.
            trans2.DBFind(TransactionList.DBFindEnum.ByEntityID_ALL, ent2.EntityID, 0, DateTime.Today.Subtract(TimeSpan.FromDays(30)), DateTime.Now)
        Else
            ' Full history first loads the parent transactions, then reloads the list by the
            ' transaction IDs they yield.
            trans2.DBFind(True, TransactionList.DBFindEnum.FindByParentTransactions, ent2.EntityID)
            trans2.DBFind(False, TransactionList.DBFindEnum.TransactionIDInList, trans2.BuildTransactionIDList())
        End If

        ' All cash drawers are loaded once and passed to each ToJsonString call, instead of one
        ' lookup per transaction.
        cl.DBFind(CashDrawerList.DBFindEnum.All, Nothing)

        If trans2.Count > 0 Then
            For Each trant2 In trans2

                If trant2.IsVoided Then
                    ' Voided transactions stay in the list; only their CommentOrig is replaced
                    ' with VOIDED before rendering.
                    trant2.CommentOrig = "VOIDED"
                End If

                ' Bills, bill payments, external order payments, their voids or reversals, and
                ' ReverseCCRefund are hidden. With the full history, Bill and BillVoid are shown
                ' again below.
                Select Case trant2.Type
                    Case Transaction.TransactionType.Bill, Transaction.TransactionType.BillVoid, Transaction.TransactionType.BillPayment,
                         Transaction.TransactionType.BillPaymentVoid, Transaction.TransactionType.ExternalOrderPayment, Transaction.TransactionType.ExternalOrderPaymentReversed
                        flag2 = False
                    Case Transaction.TransactionType.ReverseCCRefund
                        flag2 = False
                    Case Else
                        flag2 = True
                End Select

                If lLoadAll Then
                    If trant2.Type = Transaction.TransactionType.Bill OrElse trant2.Type = Transaction.TransactionType.BillVoid Then
                        flag2 = True
                    End If
                End If

                If flag2 Then
                    ' A length above 1 means something follows the opening bracket, so commas go
                    ' only between elements.
                    If JsonTrans.Length > 1 Then
                        JsonTrans.Append(",")
                    End If
                    JsonTrans.Append(trant2.ToJsonString(ent2, cl))
                    LastTransactionID = trant2.TransactionID
                End If
            Next
        End If
        JsonTrans.Append("]")

        ' With no primary bank account set, the balance is read from the configured trust fund
        ' bank account instead.
        If ent2.PrimaryBankAccountID = 0 Then
            Balance = ent2.GetPrimaryAccountBalance(GlobalSettings.UserOptions.BankAccountIDTrustFund(""))
        Else
            Balance = ent2.GetPrimaryAccountBalance
        End If

        DebtList = ent2.GetJsonDebtTotals()

        Dim bondsTotal As Integer
        Dim bondTransactions As New TransactionList
        bondTransactions.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, ent2.EntityID)
        bondTransactions.LoadDetailList()

        For Each bondTransaction As Transaction In bondTransactions
            If bondTransaction.Detail.BondPercentDeposit Then
                ' Percent-deposit bonds count a tenth of WriteAmount, so 10000 written and 300
                ' cleared adds 700. "/" divides in floating point, and the sum is rounded back to
                ' Integer when assigned.
                bondsTotal += bondTransaction.WriteAmount / 10 - bondTransaction.ClrAmount
            Else
                bondsTotal += bondTransaction.WriteAmount - bondTransaction.ClrAmount
            End If

            ' Unpaid bond fees are added for each active bond; a 500 fee with 200 collected adds
            ' 300.
            bondsTotal += bondTransaction.Detail.BondFeeAmount - bondTransaction.Detail.BondFeeCollected
        Next

        Dim sbresponse As New StringBuilder()
        sbresponse.Append(LastTransactionID)
        sbresponse.Append(";")
        sbresponse.Append(SerializeBase64(JsonTrans.ToString()))
        sbresponse.Append(";")
        sbresponse.Append(SerializeBase64(DebtList))
        sbresponse.Append(";")
        sbresponse.Append(Balance)
        sbresponse.Append(";")
        sbresponse.Append(bondsTotal)
        Return sbresponse.ToString()
    End Function

    ''' <summary>
    ''' Stores one IVR call with start and end times parsed from sTokens(4) and sTokens(5) and
    ''' replies "True". A parse or save failure replies "False".
    ''' </summary>
    Private Function ProcessLogCall(ByVal sTokens() As String) As String
        Dim calldetails As New IVRCallList
        Dim currentcall As IVRCall
        Dim result As Boolean = False

        Try
            currentcall = calldetails.NewIVRCall()
            ' CDate parses with the current culture, so the caller must send dates in a format
            ' that culture accepts.
            currentcall.DateCallStart = CDate(sTokens(4))
            currentcall.DateCallEnd = CDate(sTokens(5))
            currentcall.DBNew()

            result = True
        Catch ex As Exception
            result = False
        End Try
        '4
        '5
        'CallStartTime
        'CallEndTime
        Return result.ToString()
    End Function

End Class
