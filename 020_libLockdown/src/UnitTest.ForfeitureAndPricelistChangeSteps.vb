' These handlers each take one split command line and drive forfeiture, pricelist staging and
' onsite commissary setup through the library objects, reporting the outcome with LogSuccess and
' turning any exception into a failed result. Shared fields carry state between commands:
' ParseSelectForfeiture fills _TransactionList, ParseClearTransactionList empties it, and
' ParseForfeitureDisbursement consumes it, so a select must come before a disbursement.
' ParseStageProductPriceChange edits rows of _ProductPricesMasterList and records which properties
' changed in _PricelistChanges, and ParseUpdateMultiplePricelists later applies both to the named
' pricelists. The nested DebitTimeUnitTest class keeps per-resident balances and resident objects
' in shared hashtables that persist across instances until ClearHash is called.
Imports libDebitCards
Imports System.Net.Http
Imports Newtonsoft.Json
Imports libLockdown.CentralArrestResponse
Imports libLockdown.APIAccountResponse

Partial Public Class UnitTest
    Implements IDisposable 'We have a 'Dispose' method used to clean up resources.  Allow the auto dispose method to use it.

    ''' <summary>
    ''' Tokens are 1 = seized entity name, 2 = forfeiture date, 3 = GUID reference, and 4 = starting
    ''' bill/pay priority. Token 4 is read only when debt payoff is enabled and the entity has debt.
    ''' The forfeiture record is created first so that every transaction made afterwards can be
    ''' linked to its ForfeitureID through a TransactionDetail row.
    ''' </summary>
    Public Sub ParseAccountForfeiture(sTokens() As String)
        '10.7
        'ForceStartForfeiture	seizedEntity	forfeitureDate

        Dim trxID As Long
        Dim seizedEntityName As String
        Dim seizedEntity As FinancialEntity
        Dim OperationsFundList As FinancialEntityList
        ' Stays Nothing when no entity matches the configured forfeiture entity ID, and is then
        ' passed to BillInternal as Nothing.
        Dim operationsEntity As FinancialEntity = Nothing

        Try
            seizedEntityName = sTokens(1)
            seizedEntity = FindEntity(seizedEntityName, False)
            OperationsFundList = New FinancialEntityList
            ' Only the first entity returned for the configured ForfeitureEntityID is used as the
            ' operations fund.
            OperationsFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.ForfeitureEntityID)
            If OperationsFundList.Count > 0 Then
                operationsEntity = OperationsFundList(0)
            End If

            Dim f As New Forfeiture
            f.ForfeitureDate = sTokens(2)
            ' The record must be saved here so that f.ForfeitureID can be stamped on the detail
            ' rows below.
            f.DBNew()

            ' CR 2179 pay down debt at forfeiture
            If Globals.GlobalSettings.UserOptions.EnableDebtPayoffAtForfeiture Then
                ' Debts are paid down before GetMaxDisbursement is called, so the disbursement
                ' step runs against the account after these bill/pays.
                Dim totalDebt As Long = seizedEntity.GetTotalDebt()
                If totalDebt > 0 Then
                    ' Read once, before the loop, and the same variable is passed to every
                    ' BillPayment call.
                    Dim totalBalance As Long = seizedEntity.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID)
                    '4800 bill/pay
                    Dim o As New TransactionList
                    o.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, seizedEntity.EntityID)

                    ' A missing or non-numeric token 4 throws here, and the Catch logs the command
                    ' as failed. Each bill gets the next priority: with token "3" and three
                    ' uncleared bills, the priorities are "3", "4" and "5".
                    Dim transactionPriority As Integer = Integer.Parse(sTokens(4))  'pull from the token list
                    ' Generate bill/pays in debt priority order.
                    For Each t As Transaction In o
                        Dim debtPaymentTransID As Long
                        ' The forfeiture date token is used for both date arguments of the
                        ' payment.
                        debtPaymentTransID = t.BillPayment(t, Nothing, totalBalance, sTokens(2), sTokens(2), 0, Globals.GlobalSettings.CashDrawer.BankAccountID, False, Globals.GlobalSettings.UserOptions.PayoffIgnoresMinimumBalance, transactionPriority.ToString())
                        Dim td As New TransactionDetail                                                                         ' and we have to assign it to the forfeiture.
                        Dim tdl As New TransactionDetailList
                        ' Each payment ends up with a detail row that carries the forfeiture ID: a
                        ' new row is inserted when none exists, otherwise the first existing row
                        ' is updated.
                        tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, debtPaymentTransID)
                        If tdl.Count < 1 Then
                            td.TransactionID = debtPaymentTransID
                            td.ForfeitureID = f.ForfeitureID
                            td.DBNew()
                        Else
                            td = tdl.Item(0)
                            td.ForfeitureID = f.ForfeitureID
                            td.DBUpdate()
                        End If
                        transactionPriority = transactionPriority + 1
                    Next
                End If
            End If

            ' This is computed after any debt payoff, and a value of zero or less skips the
            ' forfeiture bill entirely.
            Dim maxDisbursement As Integer = seizedEntity.GetMaxDisbursement(Globals.GlobalSettings.CashDrawer.BankAccountID)

            If maxDisbursement > 0 Then 'We can write checks for this account. We also need to bill what is left to the operations fund account.

                ' Bills the disbursable amount from the seized entity to the operations fund,
                ' dated with token 2 and tagged with token 3.
                trxID = seizedEntity.BillInternal(Nothing, operationsEntity, maxDisbursement, "ABANDONED ACCOUNT FORFEITURE", Transaction.BillTypeEnum.SalesFees, 0, 0, sTokens(2), sTokens(2), sTokens(3), 0, 0, 0, True, 0, True, False, Nothing, 0)

                Dim trx As Transaction
                Dim tList As New TransactionList
                ' The bill is looked up through its child transactions, and only the first child
                ' is tagged and linked below.
                tList.DBFind(True, TransactionList.DBFindEnum.TransactionByParentTransactionID, trxID)

                If tList.Count > 0 Then
                    trx = tList(0)
                    ' Storing token 3 as GUIDReference is what lets ParseSelectForfeiture find
                    ' this transaction later by that same token.
                    trx.GUIDReference = sTokens(3)
                    trx.DBUpdate()

                    Dim td As New TransactionDetail                                                                         ' and we have to assign it to the forfeiture.
                    Dim tdl As New TransactionDetailList
                    ' Uses the same insert-or-update linking as the debt payments above.
                    tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, trx.TransactionID)
                    If tdl.Count < 1 Then
                        td.TransactionID = trx.TransactionID
                        td.ForfeitureID = f.ForfeitureID
                        td.DBNew()
                    Else
                        td = tdl.Item(0)
                        td.ForfeitureID = f.ForfeitureID
                        td.DBUpdate()
                    End If
                End If
            End If
            ' Reached only when every step above completed without throwing.
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the transactions whose GUIDReference equals token 1 into the shared _TransactionList
    ''' for a later disbursement. It logs only on failure.
    ''' </summary>
    Public Sub ParseSelectForfeiture(sTokens As String())
        Try
            _TransactionList.DBFind(False, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Empties the shared list so that the next select starts from nothing; it logs only on
    ''' failure.
    ''' </summary>
    Public Sub ParseClearTransactionList(sTokens As String())
        Try
            _TransactionList.Clear()
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the selected forfeiture transactions, writes one disbursement from the operations fund,
    ''' and stamps the returned ID on each transaction's detail. It relies on _TransactionList
    ''' having been filled by ParseSelectForfeiture, and it logs only on failure.
    ''' </summary>
    Public Sub ParseForfeitureDisbursement(sTokens As String())

        'sTokens(1) = disbursement date
        'sTokens(2) = max dollar amount (type = Integer)
        'sTokens(3) = max item count (type = Integer)
        'sTokens(4) = payto
        'sTokens(5) = don't disburse note

        Dim maxDollarAmount As Long
        Dim operationsFundList As FinancialEntityList
        ' If no entity matches the configured ID, this stays Nothing and the CheckDisbursement
        ' call throws, which the Catch logs as a failure.
        Dim operationsEntity As FinancialEntity
        Dim totalAmount As Long
        Dim forfeitureID As Long

        Try
            ' CLng throws on a non-numeric token, which the Catch logs as a failure.
            maxDollarAmount = CLng(sTokens(2))

            operationsFundList = New FinancialEntityList
            operationsFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.ForfeitureEntityID)
            If operationsFundList.Count > 0 Then
                operationsEntity = operationsFundList(0)
            End If

            totalAmount = 0
            ' Only rows of transaction type 4500 are summed. For example, two selected rows with
            ' WriteAmount 1500 and 2500 give a totalAmount of 4000.
            _TransactionList.ActivateFilter("TransactionType = 4500")                                        ' Get total amount to disburse
            For Each trx As Transaction In _TransactionList
                totalAmount += trx.WriteAmount
            Next


            ' Passes token 4 as the pay-to text, token 1 as both dates, token 5 as the note and
            ' token 3 as the maximum item count. The returned ID is what gets written to each
            ' detail row below.
            forfeitureID = operationsEntity.CheckDisbursement(_Database, Nothing, operationsEntity.CheckPayTo, maxDollarAmount, totalAmount, sTokens(4), False, True, CDate(sTokens(1)), CDate(sTokens(1)), sTokens(5), 0, 0, CInt(sTokens(3)), False)

            ' Detail rows must be loaded before trx.Detail is used in the loop. No filter change
            ' happens between the two loops.
            _TransactionList.LoadDetailList()
            For Each trx As Transaction In _TransactionList
                trx.Detail.DisburseTransactionID = forfeitureID
                trx.DBUpdate()
            Next

        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    Private Sub ParseValidateDatabase()
        Dim databaseValidation As New DatabaseValidation
        Dim messages As String = String.Empty

        ' ValidateDatabase reports problems through the messages argument, and any non-empty text
        ' counts as a failure.
        databaseValidation.ValidateDatabase(messages)
        If Not String.IsNullOrEmpty(messages) Then
            LogSuccess(False, messages)
        Else
            LogSuccess(True)
        End If
    End Sub

    ''' <summary>
    ''' Token 1 is a restriction name. On success, this only sets the global option and logs
    ''' nothing.
    ''' </summary>
    Public Sub ParseSetOnsiteInvExportRestrictionByName(sTokens() As String)
        'This test will use the restriction name instead of the EntityIDs above.
        Dim targetRestriction As Restriction

        Try
            ' A missing restriction is reported with a message and the method exits, leaving the
            ' global option unchanged.
            targetRestriction = FindRestriction(sTokens(1))

            If targetRestriction Is Nothing Then
                LogSuccess(False, "Could not find restriction with name " & sTokens(1))
                Exit Sub
            End If

            Globals.GlobalSettings.UserOptions.OnsiteInvExportRestrictionID = targetRestriction.RestrictionID
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are 1 = pricelist name, 2 = product order code, 3 = property name and 4 = new value.
    ''' The pricelist and the product must each match exactly one record, otherwise the command
    ''' fails. The edit is made in memory and staged in _PricelistChanges for
    ''' ParseUpdateMultiplePricelists to apply later.
    ''' </summary>
    Public Sub ParseStageProductPriceChange(sTokens As String())
        Dim pricelists As New PriceListList
        Dim targetPricelist As PriceList
        Dim products As New ProductList
        Dim targetProduct As Product
        Dim targetProductPrice As ProductPrice = Nothing
        Dim updatedProperties As List(Of PricelistChange.Properties)
        Dim productPriceList As ProductPriceList

        Try

            pricelists.DBFind(PriceListList.DBFindEnum.ByName, sTokens(1))
            If pricelists.Count > 1 Then Throw New Exception(String.Format("Multiple pricelists with name ""{0}""", sTokens(1)))
            If pricelists.Count = 0 Then Throw New Exception(String.Format("No pricelists with name ""{0}""", sTokens(1)))
            targetPricelist = pricelists.Item(0)

            products.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(2))
            If products.Count > 1 Then Throw New Exception(String.Format("Multiple products with OrderCode ""{0}""", sTokens(2)))
            If products.Count = 0 Then Throw New Exception(String.Format("No products with OrderCode ""{0}""", sTokens(2)))
            targetProduct = products.Item(0)

            ' The master list is searched by ProductID alone. Only when that search misses is the
            ' pricelist's own pricing loaded and searched.
            targetProductPrice = _ProductPricesMasterList.Find(ProductPriceList.FindEnum.ByProductID, targetProduct.ProductID)
            If IsNothing(targetProductPrice) Then
                productPriceList = New ProductPriceList
                productPriceList.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, targetPricelist.PriceListID)
                targetProductPrice = productPriceList.Find(ProductPriceList.FindEnum.ByProductID, targetProduct.ProductID)
                If IsNothing(targetProductPrice) Then
                    Throw New Exception(String.Format("No ProductPricings for PricelistID ""{0}"" and ProductID ""{1}""", targetPricelist.PriceListID, targetProduct.ProductID))
                End If
            End If

            ' Reuses any properties already staged for this product, so several commands for the
            ' same product accumulate into one list.
            If _PricelistChanges.ContainsKey(targetProduct.ProductID) Then
                updatedProperties = _PricelistChanges(targetProduct.ProductID)
            Else
                updatedProperties = New List(Of PricelistChange.Properties)
            End If

            ' Property names match case-sensitively, and an unknown name throws. Values are
            ' converted implicitly from the token text, so text that cannot be converted throws
            ' and is logged as a failure.
            Select Case sTokens(3)
                Case "OutOfStock"
                    targetProductPrice.OutOfStock = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.OutOfStock)
                Case "SitePrice"
                    ' Prices are given in whole units and stored multiplied by 100, so a token of
                    ' "1.25" becomes 125.
                    targetProductPrice.SitePrice = sTokens(4) * 100
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.SitePrice)
                Case "ResidentPrice"
                    targetProductPrice.ResidentPrice = sTokens(4) * 100
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.ResidentPrice)
                Case "WebPrice"
                    targetProductPrice.WebPrice = sTokens(4) * 100
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.WebPrice)
                Case "VendPrice"
                    targetProductPrice.VendPrice = sTokens(4) * 100
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.VendPrice)
                Case "IsTaxable"
                    targetProductPrice.IsTaxable = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsTaxable)
                Case "IsTaxable2"
                    targetProductPrice.IsTaxable2 = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsTaxable2)
                Case "IsTaxable3"
                    targetProductPrice.IsTaxable3 = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsTaxable3)
                Case "IsTaxable4"
                    targetProductPrice.IsTaxable4 = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsTaxable4)
                Case "WebTaxable"
                    targetProductPrice.WebTaxable = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.WebTaxable)
                Case "WebTaxable2"
                    targetProductPrice.WebTaxable2 = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.WebTaxable2)
                Case "WebTaxable3"
                    targetProductPrice.WebTaxable3 = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.WebTaxable3)
                Case "WebTaxable4"
                    targetProductPrice.WebTaxable4 = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.WebTaxable4)
                Case "IsActive"
                    targetProductPrice.IsActive = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsActive)
                Case "IsActiveWeb"
                    targetProductPrice.IsActiveWeb = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsActiveWeb)
                Case "IsActiveVend"
                    targetProductPrice.IsActiveVend = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsActiveVend)
                Case "MarkupPercent"
                    targetProductPrice.MarkupPercent = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.MarkupPercent)
                Case "WebMarkupPercent"
                    targetProductPrice.WebMarkupPercent = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.WebMarkupPercent)
                Case "VendMarkupPercent"
                    targetProductPrice.VendMarkupPercent = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.VendMarkupPercent)
                Case "ExemptAmount"
                    targetProductPrice.ExemptAmount = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.ExemptAmount)
                Case "TaxExemptAmount"
                    targetProductPrice.TaxExemptAmount = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.TaxExemptAmount)
                Case "CommissionableAmount"
                    targetProductPrice.CommissionableAmount = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.CommissionableAmount)
                Case "TaxRatePercent"
                    targetProductPrice.TaxRatePercent = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.TaxRatePercent)
                Case "IsAutoPrice"
                    targetProductPrice.IsAutoPrice = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsAutoPrice)
                Case "IsIndigent"
                    targetProductPrice.IsIndigent = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.IsIndigent)
                Case "Picklist"
                    targetProductPrice.PickList = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.Picklist)
                Case "Mass"
                    targetProductPrice.Mass = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.Mass)
                Case "Volume"
                    targetProductPrice.Volume = sTokens(4)
                    UpdatePricelistChanges(updatedProperties, PricelistChange.Properties.Volume)
                Case Else
                    Throw New Exception(String.Format("Unknown PricelistChange: {0}", sTokens(3)))
            End Select

            ' A price loaded from the pricelist above is not yet in the master list, so its row is
            ' added here. That way the later pricelist update sees the edited values.
            If _ProductPricesMasterList.Find(ProductPriceList.FindEnum.ByProductID, targetProductPrice.ProductID) Is Nothing Then
                'Product price was added bypassing the ProductPriceList so add it back in
                _ProductPricesMasterList.AddRow(targetProductPrice.DataRow)
            End If
            ' When the key already exists, updatedProperties is the same list that is stored under
            ' it, so reassigning it changes nothing. A new list is added under the product's ID.
            If _PricelistChanges.ContainsKey(targetProduct.ProductID) Then
                _PricelistChanges(targetProduct.ProductID) = updatedProperties
            Else
                _PricelistChanges.Add(targetProduct.ProductID, updatedProperties)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps each property at most once per product. Staging SitePrice twice leaves a single
    ''' SitePrice entry.
    ''' </summary>
    Private Sub UpdatePricelistChanges(ProductChanges As List(Of PricelistChange.Properties), UpdatedProperty As PricelistChange.Properties)
        If Not ProductChanges.Contains(UpdatedProperty) Then ProductChanges.Add(UpdatedProperty)
    End Sub

    ''' <summary>
    ''' Token 1 is a comma-separated list of pricelist names. Each name is looked up into the same
    ''' allPricelists collection, which is then updated as a whole from the staged master list and
    ''' changes.
    ''' </summary>
    Private Sub ParseUpdateMultiplePricelists(ByVal sTokens() As String)
        Dim allPricelists As New PriceListList
        Dim pricelists() As String
        Const possibleEntityIDs As Boolean = True
        Dim pricelistUpdater As PricelistChange
        Dim errors As List(Of String)

        Try
            ' Names are not trimmed, so "A, B" looks up "A" and " B".
            pricelists = sTokens(1).Split(",")
            For Each pricelistName As String In pricelists
                allPricelists.DBFind(False, PriceListList.DBFindEnum.ByName, pricelistName)
            Next

            pricelistUpdater = New PricelistChange
            errors = pricelistUpdater.UpdatePricelists(_ProductPricesMasterList, allPricelists, _PricelistChanges)

            ' Success means UpdatePricelists returned no error list or an empty one.
            LogSuccess(errors Is Nothing OrElse errors.Count = 0)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 is a fund name or entity ID.
    ''' </summary>
    Private Sub ParseSetOnsiteCommissaryFund(sTokens As String())
        Try
            'Token 1 = Fund name or EntityID
            Dim commissaryFund As FinancialEntity = FindEntity(sTokens(1), False)
            If commissaryFund Is Nothing Then
                LogSuccess(False, String.Format("Fund {0} not found", sTokens(1)))
            Else
                ' This flips the flag rather than setting it, so running the command twice
                ' restores the original value.
                commissaryFund.IsOnsiteCommissaryFund = Not commissaryFund.IsOnsiteCommissaryFund()
                commissaryFund.DBUpdate()
                LogSuccess(True, "")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Points one inventory product at a commissary fund. That inventory product must be the single
    ''' match for the given inventory and product order code.
    ''' </summary>
    Private Sub ParseSetOnsiteCommissaryFundOverride(sTokens As String())
        Try
            'Token 1 = Fund name or EntityID
            'Token 2 = Product order code
            'Token 3 = (optional) Inventory Entity ID (defaults to Custom/Current inventory
            Dim commissaryFund As FinancialEntity = FindEntity(sTokens(1), False)
            If commissaryFund Is Nothing Then
                LogSuccess(False, String.Format("Fund {0} not found", sTokens(1)))
                Exit Sub
            End If

            ' The product is searched in the in-memory AllProducts list, not the database, so it
            ' has to be present in that list.
            Dim product As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(2))
            If product Is Nothing Then
                LogSuccess(False, String.Concat("Could not find product with order code ", sTokens(2), ". Make sure you create the product first."))
                Exit Sub
            End If

            Dim inventory As FinancialEntity
            If sTokens.Length > 3 Then
                inventory = FindEntity(sTokens(3), False)
            Else
                ' Falls back to the current inventory when token 3 is omitted.
                inventory = _CurrentInventory
            End If
            ' Exits here without logging anything when no inventory is found.
            If inventory Is Nothing Then Exit Sub
            Dim inventoryProductList As InventoryProductList
            inventoryProductList = New InventoryProductList()
            inventoryProductList.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, inventory.EntityID, product.ProductID)

            ' Exactly one inventory product must match the inventory and product IDs. Zero matches
            ' and several matches are each reported as failures.
            If inventoryProductList.Count = 0 Then
                LogSuccess(False, String.Concat("Could not find inventory product for inventory " & inventory.ResidentIDString & ", Product ", product.OrderCode))
            ElseIf inventoryProductList.Count > 1 Then
                LogSuccess(False, "Inventory Product query returned multiple entries.  1 expected.")
            Else
                inventoryProductList.Item(0).OnsiteCommissaryFundID = commissaryFund.EntityID
                inventoryProductList.Item(0).DBUpdate()
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared in-memory store keyed by resident ID string. Its state is visible to every caller and
    ''' survives until ClearHash replaces both tables.
    ''' </summary>
    Public Class DebitTimeUnitTest
        Public Shared InmateBalances As New Hashtable()
        Public Shared InmateDebitInformation As New Hashtable()
        Public Shared Sub ClearHash()
            InmateBalances = New Hashtable()
            InmateDebitInformation = New Hashtable()
        End Sub
        ''' <summary>
        ''' Returns 0 for a resident with no recorded balance.
        ''' </summary>
        Public Shared Function GetInmateBalance(ResidentID As String) As Long
            If InmateBalances.Contains(ResidentID) Then
                Return CLng(InmateBalances(ResidentID))
            End If
            Return 0
        End Function
        ''' <summary>
        ''' Adds to any existing balance. For example, adding 500 and then 250 for the same resident
        ''' leaves 750.
        ''' </summary>
        Public Shared Sub AddInmateBalance(ResidentID As String, Amount As Long)
            If InmateBalances.Contains(ResidentID) Then
                Dim curAmount = CLng(InmateBalances(ResidentID))
                curAmount += Amount
                InmateBalances(ResidentID) = curAmount
            Else
                InmateBalances.Add(ResidentID, Amount)
            End If
        End Sub
        ''' <summary>
        ''' Returns the current balance and sets it to zero, but keeps the key. An unknown resident
        ''' returns 0.
        ''' </summary>
        Public Shared Function RefundInmate(ResidentID As String) As Long
            If InmateBalances.Contains(ResidentID) Then
                Dim curAmount = CLng(InmateBalances(ResidentID))
                InmateBalances(ResidentID) = 0
                Return curAmount
            End If
            Return 0
        End Function
        ''' <summary>
        ''' Returns Nothing when no information has been stored for the resident.
        ''' </summary>
        Public Shared Function GetInmateInformation(ResidentID As String) As libLockdown.IDebitTimeResident
            Dim output As IDebitTimeResident = Nothing
            If InmateDebitInformation.Contains(ResidentID) Then
                output = CType(InmateDebitInformation(ResidentID), libLockdown.IDebitTimeResident)
            End If
            Return output
        End Function
        ''' <summary>
        ''' Replaces any object already stored for the resident.
        ''' </summary>
        Public Shared Sub AddInmateInformation(ResidentID As String, Inmate As libLockdown.IDebitTimeResident)
            If InmateDebitInformation.Contains(ResidentID) Then
                InmateDebitInformation(ResidentID) = Inmate
            Else
                InmateDebitInformation.Add(ResidentID, Inmate)
            End If
        End Sub
    End Class
End Class
