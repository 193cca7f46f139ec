' Wraps a table of invoice detail rows in a typed collection of InvoiceDetail objects. DBFind
' fills the table from the shared GlobalSettings.Database using one of many selection types, and
' the totals methods then read rows back, either with a DataTable filter expression or by
' enumerating the list. GetTotals groups rows by invoice to produce subtotals, four tax amounts,
' item and order counts, commission and property counts; the credit, pending-credit, wholesale and
' restriction-limited variants sum simpler quantities. AdjustForSubtotalTaxes compares
' line-by-line tax with tax on the taxable subtotal and can push the rounding difference back into
' individual lines one unit at a time. Rows must be loaded before any total is read, the InvoiceID
' property narrows every later DBFind, and the Build…IDList methods turn loaded rows into "(-1,…)"
' lists for IN queries.
Imports clDatabase

''' <summary>
''' The collection owns one dataset and hands it to the base class in the constructor. Items are
''' built on demand as new InvoiceDetail wrappers around table rows, so two reads of the same index
''' give two wrapper objects over one row.
''' </summary>
Public Class InvoiceDetailList
    Inherits libLockdown.TableCollectionBase(Of libLockdown.InvoiceDetail)
    ''' <summary>
    ''' The dataset every DBFind fills and every new detail row is created in. NewInvoiceDetail and
    ''' Add expect rows that belong to this dataset.
    ''' </summary>
    Protected _ds As dsInvoiceDetails = New dsInvoiceDetails
    ''' <summary>
    ''' The single table that SelectRows, Find, Item, Remove and the enumerator read, so a detail
    ''' only counts in totals once its row is in this table.
    ''' </summary>
    Protected _table As dsInvoiceDetails.InvoiceDetailsDataTable = _ds.InvoiceDetails
    ''' <summary>
    ''' When greater than zero, DBFind adds an InvoiceID select parameter before the type-specific
    ''' ones, so every search made through this list is narrowed to that one invoice.
    ''' </summary>
    Private _InvoiceID As Long
    ''' <summary>
    ''' Stored and returned only through the RestrictionCheck property; no method in this class
    ''' reads it.
    ''' </summary>
    Private _RestrictionCheck As libLockdown.RestrictionCheck
    ''' <summary>
    ''' Inventory products cached between calls. GetTotals replaces the cache with one property
    ''' group's products when given a PropertyGroupID above zero. GetLimitedTotals loads it only
    ''' when it is empty, so it reuses whatever an earlier call left here.
    ''' </summary>
    Private _InventoryProducts As New InventoryProductList
    ''' <summary>
    ''' Set by DBFindUnpostedCredits and read by the two pending-credit search types; it stays set
    ''' for every later DBFind on this list until that method is called again.
    ''' </summary>
    Private _IsVendOrder As Boolean = False

    ''' <summary>
    ''' Per-call results of the full GetTotals, split by the web-order flag. The four tax and
    ''' subtotal fields are zeroed at the start of each GetTotals call.
    ''' </summary>
    Public ResidentTaxTotal As Integer = 0
    Public WebTaxTotal As Integer = 0
    Public ResidentSubTotal As Integer = 0
    Public WebSubTotal As Integer = 0
    ''' <summary>
    ''' Unlike the tax and subtotal fields above, ResidentQty and WebQty are not zeroed by
    ''' GetTotals, so they keep adding across calls until the caller resets them.
    ''' </summary>
    Public ResidentQty As Integer = 0
    Public WebQty As Integer = 0


    ''' <summary>
    ''' Setting a value above zero limits every subsequent DBFind to that invoice. Setting zero
    ''' removes the limit.
    ''' </summary>
    Public Property InvoiceID() As Long
        Get
            Return _InvoiceID
        End Get
        Set(ByVal Value As Long)
            _InvoiceID = Value
        End Set
    End Property

    ''' <summary>
    ''' Shortest GetTotals form: quantities are not netted against credits, and the remaining
    ''' outputs go to throwaway locals further down the chain. Each overload adds one parameter and
    ''' forwards to the next, ending in the twenty-argument version.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, Optional ByVal ZeroCounts As Boolean = True, Optional ByVal ExcludeIndigentItems As Boolean = False) As Long
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, False)
    End Function

    ''' <summary>
    ''' NumOrders is discarded here. The longer overloads still count orders into the local dummy.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean) As Long
        Dim dummy As Integer = 0
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, dummy)
    End Function

    ''' <summary>
    ''' CommissionAmount starts at zero here because the full overload only adds to it and never
    ''' zeroes it, even when ZeroCounts is set.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean, ByRef NumOrders As Integer) As Long
        Dim dummy As Long = 0
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, NumOrders, dummy)
    End Function

    ''' <summary>
    ''' Passes True for MultipleInvoices and forwards otherwise unchanged.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean, ByRef NumOrders As Integer, ByRef CommissionAmount As Long) As Long
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, NumOrders, CommissionAmount, True)
    End Function

    ''' <summary>
    ''' Asks for TotalAllTaxes, so the second, third and fourth taxes are summed into Taxes while
    ''' their separate outputs go to the dummies.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean, ByRef NumOrders As Integer, ByRef CommissionAmount As Long, ByVal MultipleInvoices As Boolean) As Long
        Dim dummy2 As Integer = 0
        Dim dummy3 As Integer = 0
        Dim dummy4 As Integer = 0
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, NumOrders, CommissionAmount, MultipleInvoices, True, dummy2, dummy3, dummy4)
    End Function

    ''' <summary>
    ''' CommissionExemptAmount is discarded into a local.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean, ByRef NumOrders As Integer, ByRef CommissionAmount As Long, ByVal MultipleInvoices As Boolean, ByVal TotalAllTaxes As Boolean, ByRef Taxes2 As Integer, ByRef Taxes3 As Integer, ByRef Taxes4 As Integer) As Long
        Dim dummy As Integer = 0
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, NumOrders, CommissionAmount, MultipleInvoices, TotalAllTaxes, Taxes2, Taxes3, Taxes4, dummy)
    End Function
    ''' <summary>
    ''' PropertyGroupID 0 turns property counting off, and the literal 0 for the ByRef PropertyCount
    ''' becomes a temporary that is thrown away. Whether tax is figured on the invoice subtotal
    ''' comes from the ResidentTaxBySubtotal user option.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean, ByRef NumOrders As Integer, ByRef CommissionAmount As Long, ByVal MultipleInvoices As Boolean, ByVal TotalAllTaxes As Boolean, ByRef Taxes2 As Integer, ByRef Taxes3 As Integer, ByRef Taxes4 As Integer, ByRef CommissionExemptAmount As Integer) As Long
        Return GetTotals(SelectCriteria, FilterGroupID, SubTotal, Taxes, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, NumOrders, CommissionAmount, MultipleInvoices, TotalAllTaxes, Taxes2, Taxes3, Taxes4, CommissionExemptAmount, 0, 0, CalculateTaxBySubtotal:=GlobalSettings.UserOptions.ResidentTaxBySubtotal)
    End Function

    ''' <summary>
    ''' Totals the rows matching SelectCriteria one invoice at a time, so each invoice's tax
    ''' rounding, commission and web/resident split are settled separately before being added to the
    ''' ByRef outputs. Results come back only through ByRef parameters and the public fields; the
    ''' return value is 0 on every path. FilterGroupID 0 takes every product group.
    ''' </summary>
    Public Function GetTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, ByVal ZeroCounts As Boolean, ByVal ExcludeIndigentItems As Boolean, ByVal IncludeCreditQty As Boolean, ByRef NumOrders As Integer, ByRef CommissionAmount As Long, ByVal MultipleInvoices As Boolean, ByVal TotalAllTaxes As Boolean, ByRef Taxes2 As Integer, ByRef Taxes3 As Integer, ByRef Taxes4 As Integer, ByRef CommissionExemptAmount As Integer, ByRef PropertyCount As Integer, ByVal PropertyGroupID As Integer, ByVal CalculateTaxBySubtotal As Boolean) As Long
        ' True when the current row is counted. It is False only when ExcludeIndigentItems is set
        ' and the customer's price for the product is marked indigent.
        Dim DisplayMessage As Boolean = True
        ' Invoice IDs already counted in NumOrders, so an invoice with several counted lines adds
        ' one order. An invoice whose lines were all filtered out adds none.
        Dim ProcessedList As New ArrayList
        ' Both tables are keyed by the invoice ID as a string, or by "C" plus the credit invoice
        ' ID for credit lines. ItemsList holds price times quantity per key and CommissionList the
        ' commission-exempt amount. Both are cleared for each invoice.
        Dim CommissionList As New Hashtable, ItemsList As New Hashtable

        ' Holds one row's commission-exempt amount only until it is moved into CommissionList,
        ' then goes back to zero.
        Dim CurrentCommissionExemptAmount As Integer
        ' For the by-subtotal tax mode: per tax kind, the invoice's taxable price-times-quantity
        ' total and the rate to apply to it.
        Dim CurrentTax1ItemSubtotal As Integer = 0
        Dim CurrentTax2ItemSubtotal As Integer = 0
        Dim CurrentTax3ItemSubtotal As Integer = 0
        Dim CurrentTax4ItemSubtotal As Integer = 0
        Dim TaxBySubtotal1 As Integer = 0
        Dim TaxBySubtotal2 As Integer = 0
        Dim TaxBySubtotal3 As Integer = 0
        Dim TaxBySubtotal4 As Integer = 0
        ' The quoted invoice ID list handed to InvoiceList.DBFind for the commission lookup. It is
        ' rebuilt whenever the first commission key of an invoice is added.
        Dim CurrentInvoiceItemList As String = ""

        ' Reset on every call whatever ZeroCounts says, so they describe only this call.
        ResidentTaxTotal = 0
        WebTaxTotal = 0
        ResidentSubTotal = 0
        WebSubTotal = 0

        ' With ZeroCounts False the caller's running values are kept and added to, so totals can
        ' be built across several calls. Taxes2, Taxes3, Taxes4 and CommissionAmount are never
        ' zeroed here in either case.
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
            NumOrders = 0
            CurrentCommissionExemptAmount = 0
            CommissionExemptAmount = 0
            PropertyCount = 0
        End If

        ' DataTable.Select filter expression over the rows already loaded; an empty string, as
        ' AdjustForSubtotalTaxes passes, returns every current row.
        Dim Rows() = SelectRows(SelectCriteria)
        Dim Row As dsInvoiceDetails.InvoiceDetailsRow
        Dim Price As ProductPrice

        ' DBFind with ClearRecords True replaces the cached inventory products with every product
        ' of this property group, and the property check further down looks products up in this
        ' list.
        If PropertyGroupID > 0 Then
            _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.AllByPropertyGroupID, PropertyGroupID)
        End If

        'Group Invoices together to group commission info
        Dim AllInvoiceIDs As New System.Collections.Generic.List(Of Integer)
        ' Builds the distinct invoice IDs in the order their first row appears, so later
        ' per-invoice totals follow the same order.
        For Each Row In Rows
            If AllInvoiceIDs.Contains(Row.InvoiceID) = False Then AllInvoiceIDs.Add(Row.InvoiceID)
        Next

        ' All per-invoice accumulators are reset here, so rounding, commission and web/resident
        ' classification are worked out for one invoice before being folded into the outputs.
        For Each InvoiceID As Integer In AllInvoiceIDs
            CommissionList.Clear()
            ItemsList.Clear()
            CurrentTax1ItemSubtotal = 0
            CurrentTax3ItemSubtotal = 0
            CurrentTax2ItemSubtotal = 0
            CurrentTax4ItemSubtotal = 0
            TaxBySubtotal1 = 0
            TaxBySubtotal2 = 0
            TaxBySubtotal3 = 0
            TaxBySubtotal4 = 0
            Dim Tax1ItemSubtotal As Long = 0
            Dim Tax2ItemSubtotal As Long = 0
            Dim Tax3ItemSubtotal As Long = 0
            Dim Tax4ItemSubtotal As Long = 0
            Dim ResidentItemSubtotal As Long = 0
            Dim LineTotal As Long = 0
            ' This invoice's rows, in SelectRows order.
            Dim OrderTaxes1 = (From D In Rows Where D.InvoiceID = InvoiceID).ToArray

            For Each Row In OrderTaxes1
                ' Or evaluates both sides, which is harmless here since neither side has side
                ' effects.
                If ((FilterGroupID = 0) Or (Row.ProductGroupID = FilterGroupID)) Then
                    ' Price comes from the customer site's price list and supplies the indigent
                    ' and per-tax taxable flags used below.
                    Price = GlobalSettings.GetCustomerPrices(Row.CustomerSIteID).Find(ProductPriceList.FindEnum.ByProductID, Row.ProductID)
                    If ExcludeIndigentItems Then
                        If Price.IsIndigent Then
                            DisplayMessage = False
                        Else
                            DisplayMessage = True
                        End If
                    Else
                        DisplayMessage = True
                    End If
                    If DisplayMessage Then
                        Dim Qty As Integer
                        ' With IncludeCreditQty the quantity is net of credits: 5 shipped and 2
                        ' credited gives 3.
                        If IncludeCreditQty Then
                            Qty = Row.QtyShipped - Row.QtyCredited
                        Else
                            Qty = Row.QtyShipped
                        End If
                        ' Each invoice ID adds to NumOrders once, on its first counted row.
                        If ProcessedList.Contains(Row.InvoiceID) = False Then
                            ProcessedList.Add(Row.InvoiceID)
                            NumOrders += 1
                        End If

                        Dim taxamount As Integer = 0
                        ' A stored tax amount is used as it stands only when it is nonzero and
                        ' credits are not being netted. Otherwise the tax is recomputed from Qty,
                        ' price and rate with CalculateTax. Each of the four taxes makes this
                        ' choice on its own.
                        If Row.TaxAmount = 0 OrElse IncludeCreditQty Then
                            taxamount = CalculateTax(Qty, Row.ResidentPrice, Row.TaxRate)
                            Tax1ItemSubtotal += CalculateTax(Qty, Row.ResidentPrice, Row.TaxRate)
                        Else
                            taxamount = Row.TaxAmount
                            Tax1ItemSubtotal += Row.TaxAmount
                        End If
                        If Row.TaxAmount2 = 0 OrElse IncludeCreditQty Then
                            Tax2ItemSubtotal += CalculateTax(Qty, Row.ResidentPrice, Row.TaxRate2)
                        Else
                            Tax2ItemSubtotal += Row.TaxAmount2
                        End If
                        If Row.TaxAmount3 = 0 OrElse IncludeCreditQty Then
                            Tax3ItemSubtotal += CalculateTax(Qty, Row.ResidentPrice, Row.TaxRate3)
                        Else
                            Tax3ItemSubtotal += Row.TaxAmount3
                        End If

                        If Row.TaxAmount4 = 0 OrElse IncludeCreditQty Then
                            Tax4ItemSubtotal += CalculateTax(Qty, Row.ResidentPrice, Row.TaxRate4)
                        Else
                            Tax4ItemSubtotal += Row.TaxAmount4
                        End If
                        ' The by-subtotal base takes a row when its price is marked taxable for
                        ' this tax or the row carries a positive rate. The rate used afterwards is
                        ' that of the last qualifying row, even if that row's own rate is 0.
                        If Price.IsTaxable OrElse Row.TaxRate > 0 Then
                            TaxBySubtotal1 = Row.TaxRate
                            CurrentTax1ItemSubtotal += Qty * Row.ResidentPrice
                        End If
                        If Price.IsTaxable2 OrElse Row.TaxRate2 > 0 Then
                            TaxBySubtotal2 = Row.TaxRate2
                            CurrentTax2ItemSubtotal += Qty * Row.ResidentPrice
                        End If
                        If Price.IsTaxable3 OrElse Row.TaxRate3 > 0 Then
                            TaxBySubtotal3 = Row.TaxRate3
                            CurrentTax3ItemSubtotal += Qty * Row.ResidentPrice
                        End If
                        If Price.IsTaxable4 OrElse Row.TaxRate4 > 0 Then
                            TaxBySubtotal4 = Row.TaxRate4
                            CurrentTax4ItemSubtotal += Qty * Row.ResidentPrice
                        End If

                        ' ResidentItemSubtotal and ItemCount take every counted row, taxable or
                        ' not.
                        ResidentItemSubtotal += Row.ResidentPrice * Qty
                        ItemCount += Qty
                        CurrentCommissionExemptAmount = Row.CommissionExemptAmount
                        ' Quantities are split by each row's own web flag, whereas the money
                        ' totals below are split by one row per invoice.
                        If Row.IsWebOrder Then
                            WebQty += Qty
                        Else
                            ResidentQty += Qty
                        End If

                        'make sure the invoice detail is on the right property group
                        Dim InvProduct As InventoryProduct = Nothing
                        ' The property count needs a product in the property-group list loaded
                        ' above, for the inventory that belongs to the row's sale entity, and
                        ' whose property group matches.
                        If PropertyGroupID > 0 Then
                            InvProduct = _InventoryProducts.Find(InventoryProductList.MultiFindEnum.ByProductIDAndInventoryID, Row.ProductID, GlobalSettings.SiteFunds.Find(Row.SaleEntityID).InventoryID)
                        End If
                        If IsNothing(InvProduct) = False AndAlso InvProduct.PropertyGroupID = PropertyGroupID Then
                            PropertyCount += Qty
                        End If

                        Dim InvoiceIDKey As String
                        ' A negative ordered quantity marks a credit line, which is totaled under
                        ' its own key: a line credited on credit invoice 45 goes under "C45" and
                        ' is kept apart from the plain invoice key.
                        If Row.QtyOrdered < 0 Then
                            InvoiceIDKey = "C" & Row.CreditInvoiceID
                        Else
                            InvoiceIDKey = Row.InvoiceID
                        End If

                        'add total by invoice
                        If Not ItemsList.ContainsKey(InvoiceIDKey) Then
                            ItemsList.Add(InvoiceIDKey, 0)
                        End If
                        ItemsList(InvoiceIDKey) += (Row.ResidentPrice * Qty)

                        'commission per invoice total invoice
                        If Not CommissionList.ContainsKey(InvoiceIDKey) Then
                            CommissionList.Add(InvoiceIDKey, CurrentCommissionExemptAmount)
                            CurrentCommissionExemptAmount = 0
                            If CommissionList.Count > 1 Then
                                ' CurrentInvoiceItemList collects quoted invoice IDs for the
                                ' ByMultipleInvoiceIDs query, one per key of the current invoice,
                                ' for example "'12', '12'". A credit key still adds Row.InvoiceID,
                                ' not the credit invoice ID.
                                CurrentInvoiceItemList &= ", '" & Row.InvoiceID & "'"
                            Else
                                CurrentInvoiceItemList = "'" & Row.InvoiceID & "'"
                            End If
                        Else
                            CommissionList(InvoiceIDKey) += CurrentCommissionExemptAmount
                            CurrentCommissionExemptAmount = 0
                        End If
                    End If
                End If
            Next

            'Calc commission per invoice
            If Not GlobalSettings.UserOptions.DisableCommissionGetTotals Then
                Dim CurrentInvoicesToCalcCommission As New InvoiceList
                Dim CurrentInvoiceToCalcCommission As New Invoice
                ' Skipped when no row of this invoice was counted, so no invoice lookup runs for
                ' it.
                If CommissionList.Count > 0 Then
                    Dim CreditInvoices As InvoiceList
                    CurrentCommissionExemptAmount = 0
                    ' Since every key of this invoice appends the same Row.InvoiceID, the query is
                    ' for the current invoice only.
                    CurrentInvoicesToCalcCommission.DBFind(InvoiceList.DBFindEnum.ByMultipleInvoiceIDs, CurrentInvoiceItemList)

                    For Each CurrentInvoiceToCalcCommission In CurrentInvoicesToCalcCommission
                        ' For a credit invoice, each order returned for it whose ID has a "C" key
                        ' in both tables adds (items − exempt) × that order's CommissionPercent /
                        ' CustomerDetail.CommissionRateMultiplier.
                        If CurrentInvoiceToCalcCommission.IsCredit Then
                            CreditInvoices = New InvoiceList
                            CreditInvoices.DBFind(InvoiceList.DBFindEnum.OrdersForCreditInvoiceID, CurrentInvoiceToCalcCommission.InvoiceID)

                            For Each CreditInvoice As Invoice In CreditInvoices
                                If ItemsList.ContainsKey("C" & CreditInvoice.InvoiceID) AndAlso CommissionList.ContainsKey("C" & CreditInvoice.InvoiceID) Then
                                    CurrentCommissionExemptAmount = CommissionList("C" & CreditInvoice.InvoiceID)
                                    CommissionExemptAmount += CommissionList("C" & CreditInvoice.InvoiceID)
                                    CommissionAmount += (ItemsList("C" & CreditInvoice.InvoiceID) - CurrentCommissionExemptAmount) * (CreditInvoice.CommissionPercent / CustomerDetail.CommissionRateMultiplier)
                                End If
                            Next
                        Else
                            ' For an ordinary invoice the plain ID string is the key in both
                            ' tables, and the invoice's own CommissionPercent applies.
                            Dim intInvoiceID As Integer = CurrentInvoiceToCalcCommission.InvoiceID
                            CurrentCommissionExemptAmount = CommissionList(intInvoiceID.ToString)
                            CommissionExemptAmount += CommissionList(intInvoiceID.ToString)
                            CommissionAmount += (ItemsList(CurrentInvoiceToCalcCommission.InvoiceID.ToString) - CurrentCommissionExemptAmount) * (CurrentInvoiceToCalcCommission.CommissionPercent / CustomerDetail.CommissionRateMultiplier)
                        End If
                    Next
                End If
            End If

            ' Replaces the summed line taxes with one MoneyRounding per tax kind on the invoice's
            ' taxable subtotal. For example, a subtotal of 999 at rate 8250 gives 999 × 8250 /
            ' 100000 = 82.4175 before rounding, instead of rounding each line separately.
            If CalculateTaxBySubtotal Then
                Tax1ItemSubtotal = (MoneyRounding(CurrentTax1ItemSubtotal * TaxBySubtotal1 / 100000.0#))
                Tax2ItemSubtotal = (MoneyRounding(CurrentTax2ItemSubtotal * TaxBySubtotal2 / 100000.0#))
                Tax3ItemSubtotal = (MoneyRounding(CurrentTax3ItemSubtotal * TaxBySubtotal3 / 100000.0#))
                Tax4ItemSubtotal = (MoneyRounding(CurrentTax4ItemSubtotal * TaxBySubtotal4 / 100000.0#))
            End If

            ' The invoice total includes all four taxes whichever mode produced them.
            LineTotal = ResidentItemSubtotal + Tax1ItemSubtotal + Tax2ItemSubtotal + Tax3ItemSubtotal + Tax4ItemSubtotal

            ' Taxes gets only the first tax. The other three go to their own outputs unless
            ' TotalAllTaxes folds them in at the end.
            Taxes += Tax1ItemSubtotal
            Taxes2 += Tax2ItemSubtotal
            Taxes3 += Tax3ItemSubtotal
            Taxes4 += Tax4ItemSubtotal

            Total += LineTotal
            SubTotal += ResidentItemSubtotal

            ' Row here still holds the last row of this invoice's inner loop, even when that row
            ' was filtered out, so that row's web flag decides which pair of public totals the
            ' whole invoice joins.
            If Row.IsWebOrder Then
                WebTaxTotal += Tax1ItemSubtotal + Tax2ItemSubtotal + Tax3ItemSubtotal + Tax4ItemSubtotal
                WebSubTotal += ResidentItemSubtotal
            Else
                ResidentTaxTotal += Tax1ItemSubtotal + Tax2ItemSubtotal + Tax3ItemSubtotal + Tax4ItemSubtotal
                ResidentSubTotal += ResidentItemSubtotal
            End If
        Next

        ' Adds the running Taxes2–4 into Taxes. Total is not changed, because LineTotal already
        ' held all four taxes.
        If TotalAllTaxes Then
            Taxes += CType(Taxes2 + Taxes3 + Taxes4, Long)
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Adds each detail's SubTotalAmount into the subtotal of every tax it has a positive rate for,
    ''' so a line with two rates counts in both. Outputs are added to, not reset. Each rate output
    ''' ends as the last positive rate seen, and the walk goes through the enumerator, so an active
    ''' filter applies.
    ''' </summary>
    Public Sub GetSubtotalsByTax(ByRef Tax1Subtotal As Integer, ByRef Tax2Subtotal As Integer, ByRef Tax3Subtotal As Integer, ByRef Tax4Subtotal As Integer, ByRef TaxRate1 As Integer, ByRef TaxRate2 As Integer, ByRef TaxRate3 As Integer, ByRef TaxRate4 As Integer)
        Dim Detail As InvoiceDetail
        For Each Detail In Me
            If Detail.TaxRate > 0 Then
                TaxRate1 = Detail.TaxRate
                Tax1Subtotal += Detail.SubTotalAmount
            End If
            If Detail.TaxRate2 > 0 Then
                TaxRate2 = Detail.TaxRate2
                Tax2Subtotal += Detail.SubTotalAmount
            End If
            If Detail.TaxRate3 > 0 Then
                TaxRate3 = Detail.TaxRate3
                Tax3Subtotal += Detail.SubTotalAmount
            End If
            If Detail.TaxRate4 > 0 Then
                TaxRate4 = Detail.TaxRate4
                Tax4Subtotal += Detail.SubTotalAmount
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chooses which of the four tax columns AdjustForSubtotalTaxDifference changes.
    ''' </summary>
    Public Enum Taxes
        Tax1
        Tax2
        Tax3
        Tax4
    End Enum

    ''' <summary>
    ''' Spreads Difference one unit at a time over lines with shipped quantity and a positive rate
    ''' for the chosen tax, cycling through the list until nothing is left. With −3 over lines
    ''' holding 5 and 1, the first pass gives 4 and 0, and the second takes the first line to 3. No
    ''' line is taken below zero. At least one line must be able to take the change, otherwise the
    ''' outer loop keeps repeating.
    ''' </summary>
    Private Sub AdjustForSubtotalTaxDifference(ByVal TaxType As Taxes, ByVal Difference As Integer)
        Do While Difference <> 0
            For Each idet As InvoiceDetail In Me
                ' And evaluates both conditions, which is harmless since both only read values.
                If Difference <> 0 And idet.QtyShipped <> 0 Then
                    Select Case TaxType
                        Case Taxes.Tax1
                            If idet.TaxRate > 0 Then
                                If (idet.TaxAmount + Math.Sign(Difference)) >= 0 Then
                                    idet.SetTaxAmount(idet.TaxAmount + Math.Sign(Difference))
                                    Difference -= Math.Sign(Difference)
                                End If
                            End If
                        Case Taxes.Tax2
                            If idet.TaxRate2 > 0 Then
                                If (idet.TaxAmount2 + Math.Sign(Difference)) >= 0 Then
                                    idet.SetTaxAmount2(idet.TaxAmount2 + Math.Sign(Difference))
                                    Difference -= Math.Sign(Difference)
                                End If
                            End If
                        Case Taxes.Tax3
                            If idet.TaxRate3 > 0 Then
                                If (idet.TaxAmount3 + Math.Sign(Difference)) >= 0 Then
                                    idet.SetTaxAmount3(idet.TaxAmount3 + Math.Sign(Difference))
                                    Difference -= Math.Sign(Difference)
                                End If
                            End If
                        Case Taxes.Tax4
                            If idet.TaxRate4 > 0 Then
                                If (idet.TaxAmount4 + Math.Sign(Difference)) >= 0 Then
                                    idet.SetTaxAmount4(idet.TaxAmount4 + Math.Sign(Difference))
                                    Difference -= Math.Sign(Difference)
                                End If
                            End If
                    End Select
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Credited quantity priced at the resident price, with only the first tax rate applied through
    ''' CalculateTax.
    ''' </summary>
    Public Function GetCreditTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, Optional ByVal ZeroCounts As Boolean = True) As Long
        Dim Row As dsInvoiceDetails.InvoiceDetailsRow
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
        End If

        Dim Rows() = SelectRows(SelectCriteria)
        For Each Row In Rows
            If ((FilterGroupID = 0) Or (Row.ProductGroupID = FilterGroupID)) Then
                Taxes += CalculateTax(Row.QtyCredited, Row.ResidentPrice, Row.TaxRate)
                SubTotal += Row.ResidentPrice * Row.QtyCredited
                ItemCount += Row.QtyCredited
            End If
        Next

        ' Total is recomputed from the possibly accumulated SubTotal and Taxes rather than added
        ' to, so it stays consistent when ZeroCounts is False.
        Total = SubTotal + Taxes

        Return 0
    End Function

    ''' <summary>
    ''' Vendor price times shipped quantity. No tax is charged, so Total equals SubTotal.
    ''' </summary>
    Public Function GetWholesaleTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, Optional ByVal ZeroCounts As Boolean = True) As Long
        Dim Row As dsInvoiceDetails.InvoiceDetailsRow
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
        End If

        Dim Rows() = SelectRows(SelectCriteria)
        For Each Row In Rows
            If ((FilterGroupID = 0) Or (Row.ProductGroupID = FilterGroupID)) Then
                Taxes += 0
                SubTotal += Row.VendorPrice * Row.QtyShipped
                ItemCount += Row.QtyShipped
            End If
        Next

        Total = SubTotal + Taxes

        Return 0
    End Function

    ''' <summary>
    ''' Same as the wholesale totals but for credited quantity.
    ''' </summary>
    Public Function GetWholesaleCreditTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, Optional ByVal ZeroCounts As Boolean = True) As Long
        Dim Row As dsInvoiceDetails.InvoiceDetailsRow
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
        End If

        Dim Rows() = SelectRows(SelectCriteria)
        For Each Row In Rows
            If ((FilterGroupID = 0) Or (Row.ProductGroupID = FilterGroupID)) Then
                Taxes += 0
                SubTotal += Row.VendorPrice * Row.QtyCredited
                ItemCount += Row.QtyCredited
            End If
        Next

        Total = SubTotal + Taxes

        Return 0
    End Function

    ''' <summary>
    ''' Same as the credit totals but for the quantity pending credit.
    ''' </summary>
    Public Function GetPendingCreditTotals(ByVal SelectCriteria As String, ByVal FilterGroupID As Long, ByRef SubTotal As Long, ByRef Taxes As Long, ByRef Total As Long, ByRef ItemCount As Long, Optional ByVal ZeroCounts As Boolean = True) As Long
        Dim Row As dsInvoiceDetails.InvoiceDetailsRow
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
        End If

        Dim Rows() = SelectRows(SelectCriteria)
        For Each Row In Rows
            If ((FilterGroupID = 0) Or (Row.ProductGroupID = FilterGroupID)) Then
                Taxes += CalculateTax(Row.QtyPendingCredit, Row.ResidentPrice, Row.TaxRate)
                SubTotal += Row.ResidentPrice * Row.QtyPendingCredit
                ItemCount += Row.QtyPendingCredit
            End If
        Next

        Total = SubTotal + Taxes

        Return 0
    End Function

    ''' <summary>
    ''' The product totals alone, the way the preorder list gives them; the group totals are dropped.
    ''' </summary>
    Public Function GetLimitedTotals(ByVal SelectCriteria As String, ByVal SkipID As Integer, ByRef Restriction As libLockdown.Restriction, ByRef Limits As RestrictionLimitList, ByRef UnlimitedSubTotal As Long, ByRef UnlimitedTaxes As Long, ByRef UnlimitedTotal As Long, ByRef UnlimitedItemCount As Long, ByRef LimitedSubTotal As Long, ByRef LimitedTaxes As Long, ByRef LimitedTotal As Long, Optional ByRef LimitedItemCount As Long = 0) As Object
        Dim UnlimitedGroupSubTotal, UnlimitedGroupTaxes, UnlimitedGroupTotal, UnlimitedGroupItemCount As Long
        Dim LimitedGroupSubTotal, LimitedGroupTaxes, LimitedGroupTotal, LimitedGroupItemCount As Long
        ' The group outputs are locals that are dropped. The next overload supplies ZeroCounts
        ' True and discards the order counts.
        Return GetLimitedTotals(SelectCriteria, SkipID, Restriction, Limits, UnlimitedSubTotal, UnlimitedTaxes, UnlimitedTotal, UnlimitedItemCount, LimitedSubTotal, LimitedTaxes, LimitedTotal, LimitedItemCount, UnlimitedGroupSubTotal, UnlimitedGroupTaxes, UnlimitedGroupTotal, UnlimitedGroupItemCount, LimitedGroupSubTotal, LimitedGroupTaxes, LimitedGroupTotal, LimitedGroupItemCount)
    End Function

    ''' <summary>
    ''' Zeroes every output (ZeroCounts True) and drops the four order counts.
    ''' </summary>
    Public Function GetLimitedTotals(ByVal SelectCriteria As String, ByVal SkipID As Integer, ByRef Restriction As libLockdown.Restriction, ByRef Limits As RestrictionLimitList, ByRef UnlimitedSubTotal As Long, ByRef UnlimitedTaxes As Long, ByRef UnlimitedTotal As Long, ByRef UnlimitedItemCount As Long, ByRef LimitedSubTotal As Long, ByRef LimitedTaxes As Long, ByRef LimitedTotal As Long, ByRef LimitedItemCount As Long, ByRef UnlimitedGroupSubTotal As Long, ByRef UnlimitedGroupTaxes As Long, ByRef UnlimitedGroupTotal As Long, ByRef UnlimitedGroupItemCount As Long, ByRef LimitedGroupSubTotal As Long, ByRef LimitedGroupTaxes As Long, ByRef LimitedGroupTotal As Long, ByRef LimitedGroupItemCount As Long) As Object
        Dim UnlimitedNumOrders As Integer = 0
        Dim LimitedNumOrders As Integer = 0
        Dim UnlimitedGroupNumOrders As Integer = 0
        Dim LimitedGroupNumOrders As Integer = 0
        Return GetLimitedTotals(SelectCriteria, SkipID, Restriction, Limits, UnlimitedSubTotal, UnlimitedTaxes, UnlimitedTotal, UnlimitedItemCount, LimitedSubTotal, LimitedTaxes, LimitedTotal, LimitedItemCount, UnlimitedGroupSubTotal, UnlimitedGroupTaxes, UnlimitedGroupTotal, UnlimitedGroupItemCount, LimitedGroupSubTotal, LimitedGroupTaxes, LimitedGroupTotal, LimitedGroupItemCount, True, UnlimitedNumOrders, LimitedNumOrders, UnlimitedGroupNumOrders, LimitedGroupNumOrders)
    End Function

    ''' <summary>
    ''' Like the overload above but lets the caller keep running totals by passing ZeroCounts False.
    ''' </summary>
    Public Function GetLimitedTotals(ByVal SelectCriteria As String, ByVal SkipID As Integer, ByRef Restriction As libLockdown.Restriction, ByRef Limits As RestrictionLimitList, ByRef UnlimitedSubTotal As Long, ByRef UnlimitedTaxes As Long, ByRef UnlimitedTotal As Long, ByRef UnlimitedItemCount As Long, ByRef LimitedSubTotal As Long, ByRef LimitedTaxes As Long, ByRef LimitedTotal As Long, ByRef LimitedItemCount As Long, ByRef UnlimitedGroupSubTotal As Long, ByRef UnlimitedGroupTaxes As Long, ByRef UnlimitedGroupTotal As Long, ByRef UnlimitedGroupItemCount As Long, ByRef LimitedGroupSubTotal As Long, ByRef LimitedGroupTaxes As Long, ByRef LimitedGroupTotal As Long, ByRef LimitedGroupItemCount As Long, ByVal ZeroCounts As Boolean) As Object
        Dim UnlimitedNumOrders As Integer = 0
        Dim LimitedNumOrders As Integer = 0
        Dim UnlimitedGroupNumOrders As Integer = 0
        Dim LimitedGroupNumOrders As Integer = 0
        Return GetLimitedTotals(SelectCriteria, SkipID, Restriction, Limits, UnlimitedSubTotal, UnlimitedTaxes, UnlimitedTotal, UnlimitedItemCount, LimitedSubTotal, LimitedTaxes, LimitedTotal, LimitedItemCount, UnlimitedGroupSubTotal, UnlimitedGroupTaxes, UnlimitedGroupTotal, UnlimitedGroupItemCount, LimitedGroupSubTotal, LimitedGroupTaxes, LimitedGroupTotal, LimitedGroupItemCount, ZeroCounts, UnlimitedNumOrders, LimitedNumOrders, UnlimitedGroupNumOrders, LimitedGroupNumOrders)
    End Function

    ''' <summary>
    ''' Property counting is turned off with PropertyGroupID 0, and both property counts are
    ''' discarded.
    ''' </summary>
    Public Function GetLimitedTotals(ByVal SelectCriteria As String, ByVal SkipID As Integer, ByRef Restriction As libLockdown.Restriction, ByRef Limits As RestrictionLimitList, ByRef UnlimitedSubTotal As Long, ByRef UnlimitedTaxes As Long, ByRef UnlimitedTotal As Long, ByRef UnlimitedItemCount As Long, ByRef LimitedSubTotal As Long, ByRef LimitedTaxes As Long, ByRef LimitedTotal As Long, ByRef LimitedItemCount As Long, ByRef UnlimitedGroupSubTotal As Long, ByRef UnlimitedGroupTaxes As Long, ByRef UnlimitedGroupTotal As Long, ByRef UnlimitedGroupItemCount As Long, ByRef LimitedGroupSubTotal As Long, ByRef LimitedGroupTaxes As Long, ByRef LimitedGroupTotal As Long, ByRef LimitedGroupItemCount As Long, ByVal ZeroCounts As Boolean, ByRef UnlimitedNumOrders As Integer, ByRef LimitedNumOrders As Integer, ByRef UnlimitedGroupNumOrders As Integer, ByRef LimitedGroupNumOrders As Integer) As Long
        Dim UnlimitedGroupPropertyCount As Integer = 0
        Dim LimitedGroupPropertyCount As Integer = 0
        Return GetLimitedTotals(SelectCriteria, SkipID, Restriction, Limits, UnlimitedSubTotal, UnlimitedTaxes, UnlimitedTotal, UnlimitedItemCount, LimitedSubTotal, LimitedTaxes, LimitedTotal, LimitedItemCount, UnlimitedGroupSubTotal, UnlimitedGroupTaxes, UnlimitedGroupTotal, UnlimitedGroupItemCount, LimitedGroupSubTotal, LimitedGroupTaxes, LimitedGroupTotal, LimitedGroupItemCount, ZeroCounts, UnlimitedNumOrders, LimitedNumOrders, UnlimitedGroupNumOrders, LimitedGroupNumOrders, UnlimitedGroupPropertyCount, LimitedGroupPropertyCount, 0)
    End Function

    ''' <summary>
    ''' Sorts each row's amounts into unlimited and limited buckets at two levels: by product
    ''' through Limits.FindProduct and, independently, by product group through Limits.FindGroup. A
    ''' row can therefore be limited at one level and unlimited at the other. Tax uses only the
    ''' first rate, and the row whose InvoiceDetailID equals SkipID is left out. The return value is
    ''' always 0.
    ''' </summary>
    Public Function GetLimitedTotals(ByVal SelectCriteria As String, ByVal SkipID As Integer, ByRef Restriction As libLockdown.Restriction, ByRef Limits As RestrictionLimitList, ByRef UnlimitedSubTotal As Long, ByRef UnlimitedTaxes As Long, ByRef UnlimitedTotal As Long, ByRef UnlimitedItemCount As Long, ByRef LimitedSubTotal As Long, ByRef LimitedTaxes As Long, ByRef LimitedTotal As Long, ByRef LimitedItemCount As Long, ByRef UnlimitedGroupSubTotal As Long, ByRef UnlimitedGroupTaxes As Long, ByRef UnlimitedGroupTotal As Long, ByRef UnlimitedGroupItemCount As Long, ByRef LimitedGroupSubTotal As Long, ByRef LimitedGroupTaxes As Long, ByRef LimitedGroupTotal As Long, ByRef LimitedGroupItemCount As Long, ByVal ZeroCounts As Boolean, ByRef UnlimitedNumOrders As Integer, ByRef LimitedNumOrders As Integer, ByRef UnlimitedGroupNumOrders As Integer, ByRef LimitedGroupNumOrders As Integer, ByRef UnlimitedGroupPropertyCount As Integer, ByRef LimitedGroupPropertyCount As Integer, ByVal PropertyGroupID As Integer) As Long
        Dim Row As dsInvoiceDetails.InvoiceDetailsRow
        Dim p As Product, m As InventoryProduct
        ' Separate invoice sets for each bucket, so each NumOrders counts the distinct invoices
        ' that put at least one line into that bucket.
        Dim Counted As New ArrayList, LimitedCounted As New ArrayList
        Dim UnlimitedGroupCounted As New ArrayList, LimitedGroupCounted As New ArrayList
        Dim iTotal As Integer

        If ZeroCounts Then
            UnlimitedSubTotal = 0
            UnlimitedTaxes = 0
            UnlimitedTotal = 0
            UnlimitedItemCount = 0
            UnlimitedNumOrders = 0
            LimitedSubTotal = 0
            LimitedTaxes = 0
            LimitedTotal = 0
            LimitedItemCount = 0
            LimitedNumOrders = 0
            UnlimitedGroupSubTotal = 0
            UnlimitedGroupTaxes = 0
            UnlimitedGroupTotal = 0
            UnlimitedGroupItemCount = 0
            UnlimitedGroupNumOrders = 0

            UnlimitedGroupPropertyCount = 0
            LimitedGroupSubTotal = 0
            LimitedGroupTaxes = 0
            LimitedGroupTotal = 0
            LimitedGroupItemCount = 0
            LimitedGroupNumOrders = 0
            LimitedGroupPropertyCount = 0
        End If

        'get inventory product if not already loaded
        If _InventoryProducts.Count = 0 Then
            'get on site product if onsite customer selected, otherwise look for product from selected location
            If IsNothing(GlobalSettings.OnsiteCustomer) Then
                ' Without an onsite customer, the products of the default sale entity's inventory
                ' are used; with one, the active products sold on that customer's price list.
                _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID).InventoryID)
            Else
                _InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByActiveProductsSoldByPriceListID, GlobalSettings.OnsiteCustomer.GetPricelist.PriceListID)
            End If
        End If

        Dim Rows() = SelectRows(SelectCriteria)
        For Each Row In Rows
            p = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, Row.ProductID)

            'get inventory item
            If Row.SaleEntityID = GlobalSettings.UserOptions.DefaultSaleEntityID Then
                m = _InventoryProducts.Find(InventoryProductList.MultiFindEnum.ByProductIDAndInventoryID, Row.ProductID, GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID).InventoryID)
            ElseIf Row.SaleEntityID = GlobalSettings.UserOptions.IndigentSalesEntityID Then
                m = _InventoryProducts.Find(InventoryProductList.MultiFindEnum.ByProductIDAndInventoryID, Row.ProductID, GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.IndigentSalesEntityID).InventoryID)
            Else
                m = Nothing
                Dim Funds As New FinancialEntityList
                Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Row.SaleEntityID)
                If Funds.Count > 0 Then
                    Dim Fund = Funds(0)
                    If Not Fund Is Nothing Then
                        m = _InventoryProducts.Find(InventoryProductList.MultiFindEnum.ByProductIDAndInventoryID, Row.ProductID, Fund.InventoryID)
                    End If
                End If
            End If

            'Restriction quantities
            If GlobalSettings.UserOptions.RestrictionIncludeCredits Then
                iTotal = Row.QtyShipped - Row.QtyCredited
            Else
                iTotal = Row.QtyShipped
            End If

            If Not Row.InvoiceDetailID = SkipID Then
                ' Without limits, every row goes to both unlimited buckets. In this branch the
                ' unlimited property count takes rows for which no inventory product was found.
                If Limits Is Nothing Then 'apply none-limit totals
                    ' Tax for each row is rounded on its own: price 250, quantity 4 and rate 8250
                    ' gives 1000 × 8250 / 100000 = 82.5 before MoneyRounding.
                    UnlimitedTaxes += MoneyRounding(Row.ResidentPrice * iTotal * Row.TaxRate / 100000.0#)
                    UnlimitedSubTotal += Row.ResidentPrice * iTotal
                    UnlimitedItemCount += iTotal
                    If Not Counted.Contains(Row.InvoiceID) Then
                        Counted.Add(Row.InvoiceID)
                        UnlimitedNumOrders += 1
                    End If

                    UnlimitedGroupTaxes += MoneyRounding(Row.ResidentPrice * iTotal * Row.TaxRate / 100000.0#)
                    UnlimitedGroupSubTotal += Row.ResidentPrice * iTotal
                    UnlimitedGroupItemCount += iTotal
                    If Not UnlimitedGroupCounted.Contains(Row.InvoiceID) Then
                        UnlimitedGroupCounted.Add(Row.InvoiceID)
                        UnlimitedGroupNumOrders += 1
                    End If

                    If IsNothing(m) Then
                        UnlimitedGroupPropertyCount += iTotal
                    End If

                Else 'apply regular totals
                    'product
                    If Limits.FindProduct(Restriction.RestrictionID, p.ProductID) Is Nothing Then
                        UnlimitedTaxes += MoneyRounding(Row.ResidentPrice * iTotal * Row.TaxRate / 100000.0#)
                        UnlimitedSubTotal += Row.ResidentPrice * iTotal
                        UnlimitedItemCount += iTotal
                        If Not Counted.Contains(Row.InvoiceID) Then
                            Counted.Add(Row.InvoiceID)
                            UnlimitedNumOrders += 1
                        End If
                    Else
                        LimitedTaxes += MoneyRounding(Row.ResidentPrice * iTotal * Row.TaxRate / 100000.0#)
                        LimitedSubTotal += Row.ResidentPrice * iTotal
                        LimitedItemCount += iTotal
                        If Not LimitedCounted.Contains(Row.InvoiceID) Then
                            LimitedCounted.Add(Row.InvoiceID)
                            LimitedNumOrders += 1
                        End If
                    End If

                    'group
                    If Limits.FindGroup(Restriction.RestrictionID, p.GroupID) Is Nothing Then
                        UnlimitedGroupTaxes += MoneyRounding(Row.ResidentPrice * iTotal * Row.TaxRate / 100000.0#)
                        UnlimitedGroupSubTotal += Row.ResidentPrice * iTotal
                        UnlimitedGroupItemCount += iTotal
                        If Not UnlimitedGroupCounted.Contains(Row.InvoiceID) Then
                            UnlimitedGroupCounted.Add(Row.InvoiceID)
                            UnlimitedGroupNumOrders += 1
                        End If
                    Else
                        LimitedGroupTaxes += MoneyRounding(Row.ResidentPrice * iTotal * Row.TaxRate / 100000.0#)
                        LimitedGroupSubTotal += Row.ResidentPrice * iTotal
                        LimitedGroupItemCount += iTotal
                        If Not LimitedGroupCounted.Contains(Row.InvoiceID) Then
                            LimitedGroupCounted.Add(Row.InvoiceID)
                            LimitedGroupNumOrders += 1
                        End If
                    End If

                    'property
                    If Not IsNothing(m) AndAlso m.PropertyGroupID = PropertyGroupID Then
                        If Limits.FindPropertyGroup(Restriction.RestrictionID, m.PropertyGroupID) Is Nothing Then
                            UnlimitedGroupPropertyCount += iTotal
                        Else
                            LimitedGroupPropertyCount += iTotal
                        End If
                    End If
                End If
            End If
        Next

        ' Each total is recomputed as subtotal plus taxes after the loop, including any amounts
        ' carried in when ZeroCounts is False.
        LimitedTotal = LimitedSubTotal + LimitedTaxes
        UnlimitedTotal = UnlimitedSubTotal + UnlimitedTaxes
        LimitedGroupTotal = LimitedGroupSubTotal + LimitedGroupTaxes
        UnlimitedGroupTotal = UnlimitedGroupSubTotal + UnlimitedGroupTaxes

        Return 0
    End Function

    ''' <summary>
    ''' For details of ProductID, or of every product when ProductID is below 1, sets the quantity
    ''' pending credit to the uncredited remainder. Only lines whose product is in the first
    ''' inventory location's products, and whose onsite or offsite kind the current user may credit,
    ''' are changed. Returns 0 on every path.
    ''' </summary>
    Public Function MassCredit(ByVal ProductID As Integer) As Integer
        Dim detail As InvoiceDetail
        Dim inventoryproducts As New InventoryProductList

        ' Only the first inventory location is consulted, so products missing from it are skipped.
        Dim location As FinancialEntity = GlobalSettings.InventoryLocations(0)
        inventoryproducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, location.InventoryID)

        Dim invProduct As InventoryProduct
        For Each detail In Me

            If (detail.ProductID = ProductID Or ProductID < 1) Then

                Dim allowed As Boolean = False

                invProduct = inventoryproducts.Find(InventoryProductList.FindEnum.ByProductID, detail.ProductID)
                If Not invProduct Is Nothing Then
                    'If item is from inventory and onsite credit is on
                    If invProduct.IsOnsiteItem = True AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditEntry) = True Then
                        allowed = True

                    ElseIf invProduct.IsOnsiteItem = False AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditEntry) = True Then
                        allowed = True
                    End If

                    If allowed = True Then
                        ' Replaces any earlier pending quantity with the remainder: 5 shipped and
                        ' 2 credited sets it to 3.
                        detail.QtyPendingCredit = CType(detail.QtyShipped - detail.QtyCredited, Integer)
                    End If
                End If

            End If

        Next

        ' DBUpdate runs once after every line has been marked.
        DBUpdate()

        Return 0
    End Function

    ''' <summary>
    ''' Price times credited quantity over the enumerated details, skipping IgnoreProductID. The
    ''' default 0 skips only details with product ID 0.
    ''' </summary>
    Public ReadOnly Property CreditSubtotal(Optional ByVal IgnoreProductID As Long = 0) As Long
        Get
            Dim Subtotal As Integer
            Dim detail As InvoiceDetail
            For Each detail In Me
                If detail.ProductID <> IgnoreProductID Then
                    Subtotal += detail.ResidentPrice * detail.QtyCredited
                End If
            Next
            Return Subtotal
        End Get
    End Property

    ''' <summary>
    ''' With ResidentTaxBySubtotal off, each line's credited tax is rounded on its own through the
    ''' detail's per-tax percent. With it on, lines with a positive rate are summed per tax, and one
    ''' MoneyRounding is taken on each sum at the last such rate seen.
    ''' </summary>
    Public ReadOnly Property CreditTaxes(Optional ByVal IgnoreProductID As Long = 0) As Long
        Get
            Dim Tax1Results As Integer
            Dim Tax2Results As Integer
            Dim Tax3Results As Integer
            Dim Tax4Results As Integer
            Dim Total As Integer
            Dim detail As InvoiceDetail
            Dim strTax1Rate As Integer = 0
            Dim strTax2Rate As Integer = 0
            Dim strTax3Rate As Integer = 0
            Dim strTax4Rate As Integer = 0
            Dim strTax1Subtotal As Integer = 0
            Dim strTax2Subtotal As Integer = 0
            Dim strTax3Subtotal As Integer = 0
            Dim strTax4Subtotal As Integer = 0
            For Each detail In Me

                If detail.ProductID <> IgnoreProductID Then
                    If GlobalSettings.UserOptions.ResidentTaxBySubtotal = False Then
                        Tax1Results += MoneyRounding(detail.ResidentPrice * detail.QtyCredited * detail.TaxRatePercent)
                        Tax2Results += MoneyRounding(detail.ResidentPrice * detail.QtyCredited * detail.TaxRate2Percent)
                        Tax3Results += MoneyRounding(detail.ResidentPrice * detail.QtyCredited * detail.TaxRate3Percent)
                        Tax4Results += MoneyRounding(detail.ResidentPrice * detail.QtyCredited * detail.TaxRate4Percent)
                    Else : If detail.TaxRate > 0 Then
                            strTax1Rate = detail.TaxRate
                            strTax1Subtotal += MoneyRounding(detail.ResidentPrice * detail.QtyCredited)
                        End If
                        If detail.TaxRate2 > 0 Then
                            strTax2Rate = detail.TaxRate2
                            strTax2Subtotal += MoneyRounding(detail.ResidentPrice * detail.QtyCredited)
                        End If
                        If detail.TaxRate3 > 0 Then
                            strTax3Rate = detail.TaxRate3
                            strTax3Subtotal += MoneyRounding(detail.ResidentPrice * detail.QtyCredited)
                        End If
                        If detail.TaxRate4 > 0 Then
                            strTax4Rate = detail.TaxRate4
                            strTax4Subtotal += MoneyRounding(detail.ResidentPrice * detail.QtyCredited)
                        End If
                    End If
                End If
            Next

            ' A subtotal of 999 at rate 8250 becomes 999 × 8250 / 100000 = 82.4175 before
            ' MoneyRounding.
            If GlobalSettings.UserOptions.ResidentTaxBySubtotal Then
                Tax1Results = CType(MoneyRounding(strTax1Subtotal * strTax1Rate / 100000.0#), Integer)
                Tax2Results = CType(MoneyRounding(strTax2Subtotal * strTax2Rate / 100000.0#), Integer)
                Tax3Results = CType(MoneyRounding(strTax3Subtotal * strTax3Rate / 100000.0#), Integer)
                Tax4Results = CType(MoneyRounding(strTax4Subtotal * strTax4Rate / 100000.0#), Integer)
            End If
            Total = Tax1Results + Tax2Results + Tax3Results + Tax4Results
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Calls the two properties, so both the subtotal and the taxes walk the list again.
    ''' </summary>
    Public ReadOnly Property CreditTotal(Optional ByVal IgnoreProductID As Long = 0) As Long
        Get
            Return CreditSubtotal(IgnoreProductID) + CreditTaxes(IgnoreProductID)
        End Get
    End Property

    ''' <summary>
    ''' Price times pending-credit quantity, skipping IgnoreProductID.
    ''' </summary>
    Public ReadOnly Property PendingCreditSubtotal(Optional ByVal IgnoreProductID As Long = 0) As Long
        Get

            Dim Subtotal As Integer
            Dim detail As InvoiceDetail
            For Each detail In Me
                If detail.ProductID <> IgnoreProductID Then
                    Subtotal += detail.ResidentPrice * detail.QtyPendingCredit
                End If
            Next
            Return Subtotal
        End Get
    End Property

    ''' <summary>
    ''' With ResidentTaxBySubtotal on, the stored tax amounts are prorated by quantity rather than
    ''' recomputed from rates. Lines with nothing shipped add no tax in that mode, which keeps the
    ''' division by QtyShipped away from zero.
    ''' </summary>
    Public ReadOnly Property PendingCreditTaxes(Optional ByVal IgnoreProductID As Long = 0) As Long
        Get
            Dim Tax1Results As Integer
            Dim Tax2Results As Integer
            Dim Tax3Results As Integer
            Dim Tax4Results As Integer
            Dim Total As Integer
            Dim detail As InvoiceDetail
            Dim strTax1Rate As Integer = 0
            Dim strTax2Rate As Integer = 0
            Dim strTax3Rate As Integer = 0
            Dim strTax4Rate As Integer = 0
            Dim strTax1Subtotal As Integer = 0
            Dim strTax2Subtotal As Integer = 0
            Dim strTax3Subtotal As Integer = 0
            Dim strTax4Subtotal As Integer = 0
            For Each detail In Me
                If detail.ProductID <> IgnoreProductID Then
                    If GlobalSettings.UserOptions.ResidentTaxBySubtotal = False Then
                        Tax1Results += MoneyRounding(detail.ResidentPrice * detail.QtyPendingCredit * detail.TaxRatePercent)
                        Tax2Results += MoneyRounding(detail.ResidentPrice * detail.QtyPendingCredit * detail.TaxRate2Percent)
                        Tax3Results += MoneyRounding(detail.ResidentPrice * detail.QtyPendingCredit * detail.TaxRate3Percent)
                        Tax4Results += MoneyRounding(detail.ResidentPrice * detail.QtyPendingCredit * detail.TaxRate4Percent)
                    Else
                        If detail.QtyShipped > 0 Then
                            ' If the pending credit does not finish off the line, the stored tax
                            ' is scaled by pending over shipped: tax 100 with 3 shipped and 2
                            ' pending gives 66.67 before MoneyRounding.
                            If detail.QtyCredited + detail.QtyPendingCredit <> detail.QtyOrdered Then
                                Tax1Results += MoneyRounding(detail.TaxAmount / detail.QtyShipped * detail.QtyPendingCredit)
                                Tax2Results += MoneyRounding(detail.TaxAmount2 / detail.QtyShipped * detail.QtyPendingCredit)
                                Tax3Results += MoneyRounding(detail.TaxAmount3 / detail.QtyShipped * detail.QtyPendingCredit)
                                Tax4Results += MoneyRounding(detail.TaxAmount4 / detail.QtyShipped * detail.QtyPendingCredit)
                            Else
                                ' When credited plus pending equals the ordered quantity, the
                                ' pending share is the stored tax minus the part attributed to the
                                ' already credited quantity, so the two shares add back to exactly
                                ' the stored amount. For example, 100 − 100 / 3 × 1 = 66.67,
                                ' converted to Integer when it is added.
                                Dim CalcTax1 As Double = detail.TaxAmount / detail.QtyShipped * detail.QtyCredited
                                Dim CalcTax2 As Double = detail.TaxAmount2 / detail.QtyShipped * detail.QtyCredited
                                Dim CalcTax3 As Double = detail.TaxAmount3 / detail.QtyShipped * detail.QtyCredited
                                Dim CalcTax4 As Double = detail.TaxAmount4 / detail.QtyShipped * detail.QtyCredited

                                Tax1Results += detail.TaxAmount - CalcTax1
                                Tax2Results += detail.TaxAmount2 - CalcTax2
                                Tax3Results += detail.TaxAmount3 - CalcTax3
                                Tax4Results += detail.TaxAmount4 - CalcTax4
                            End If
                        End If
                    End If
                End If
            Next
            Total = CInt(Tax1Results + Tax2Results + Tax3Results + Tax4Results)

            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Walks the list twice, once for the subtotal and once for the taxes.
    ''' </summary>
    Public ReadOnly Property PendingCreditTotal(Optional ByVal IgnoreProductID As Long = 0) As Long
        Get
            Return PendingCreditSubtotal(IgnoreProductID) + PendingCreditTaxes(IgnoreProductID)
        End Get
    End Property

    Public Property RestrictionCheck() As libLockdown.RestrictionCheck
        Get
            Return _RestrictionCheck
        End Get
        Set(ByVal Value As libLockdown.RestrictionCheck)
            _RestrictionCheck = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the first auto-increment column gets seed −1 and step −1, so new rows receive IDs −1,
    ''' −2 and so on, which stay apart from database IDs as long as those are positive. The dataset
    ''' and table are then handed to the base class.
    ''' </summary>
    Public Sub New()
        Dim column As DataColumn
        For Each column In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The new detail is created against this list's dataset. Add must still be called to put its
    ''' row into the table.
    ''' </summary>
    Public Function NewInvoiceDetail() As InvoiceDetail
        Return New InvoiceDetail(_ds, Me)
    End Function

    ''' <summary>
    ''' Members are numbered from 1 in declaration order, so inserting a member shifts the value of
    ''' every member after it.
    ''' </summary>
    Public Enum DBFindEnum
        BySalesEntity = 1
        ByOrderingEntity
        ByInvoiceID
        OrderEntityPendingCredits
        SaleEntityPendingCredits
        ByProductIDPurchase
        ByOrderingEntityNoCredits
        ByCreditInvoiceID
        All
        AllNoCredits
        ByInvoiceIDList
        SaleEntityRemainingOrders
        SaleEntityAndCustomerPendingCredits
        ByPostingID
        ByCreditInvoiceIDProductIDAndOrderEntity
        ByID
        ByInvoiceIDGroupAndPrintPriority
        ByPostingIDGroupAndPrintPriority
        ByInvoiceIDAndOrderEntityID
        ByInvoiceIDListAndProductCode
        ByPostingIDNotWebOrder
        PhonecardsByInvoiceAndItemNumber
        RestrictionExists
    End Enum

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Return DBFind(ClearRecords, Type, Value, Nothing)
    End Function
    ''' <summary>
    ''' Select parameters build up on the shared GlobalSettings.Database object until DBSelectQuery
    ''' runs, so parameters added by the caller beforehand, as the date-range overload does, join
    ''' this query. ByCreditInvoiceIDProductIDAndOrderEntity has no case here and runs no query,
    ''' although the list is still cleared when ClearRecords is set.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object
        Dim db As Database
        Dim dataadapter As IDbDataAdapter

        db = GlobalSettings.Database

        'select the data adapter
        dataadapter = GlobalSettings.Database.TableAdapters.InvoiceDetails.DataAdapter

        'clear out list if this is to be a clear select
        If ClearRecords Then
            Clear()
        End If

        'reset the reader
        _iCurrentRow = 0

        'Add Invoice app if OrderWizard Invoice is filled in
        If _InvoiceID > 0 Then
            db.AddSelectParameter("InvoiceID", _InvoiceID)
        End If

        'set the select parameters based on the selection type
        Select Case Type
            Case DBFindEnum.ByID
                db.AddSelectParameter("InvoiceDetailID", Value)
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                ' This type passes True where the other types pass ClearRecords.
                db.DBSelectQuery(True, _ds, dataadapter)
            Case DBFindEnum.ByInvoiceID
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                'do the select query
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "InvoiceID", Value)
            Case DBFindEnum.ByInvoiceIDList
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                'do the select query
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "InvoiceID", Value, SearchParameter.ParamTestEnum.InList)

            Case DBFindEnum.ByCreditInvoiceID
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                'do the select query
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "CreditInvoiceID", Value)
            Case DBFindEnum.ByOrderingEntity
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                If _InvoiceID > 0 Then
                    db.AddSelectParameter("InvoiceID", _InvoiceID)
                End If

                db.AddSelectParameter("OrderEntityID", Value)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)

            Case DBFindEnum.ByOrderingEntityNoCredits
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                If _InvoiceID > 0 Then
                    db.AddSelectParameter("InvoiceID", _InvoiceID)
                End If

                ' Keeps lines with zero or positive shipped quantity, whereas AllNoCredits below
                ' takes only positive quantities.
                db.AddSelectParameter("QtyShipped", 0, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter("OrderEntityID", Value)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)

            Case DBFindEnum.BySalesEntity
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                'do the select query
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "SaleEntityID", Value)
            Case DBFindEnum.RestrictionExists
                'the lines of every invoice of the customer site Value (the order list totals each invoice from them)
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                ' CLng turns Value into a number before it is joined into the subquery text, so a
                ' non-numeric Value throws before any query runs.
                db.AddSelectParameter(" InvoiceID IN (SELECT InvoiceID FROM Invoices WHERE CustomerSiteID = " & CLng(Value) & ")", 0, SearchParameter.ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.OrderEntityPendingCredits
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("OrderEntityID", Value)
                db.AddSelectParameter("QtyPendingCredit", 0, SearchParameter.ParamTestEnum.GreaterThan)

                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.SaleEntityPendingCredits
                'setup select parameters
                db.AddSelectParameter("SaleEntityID", Value)
                db.AddSelectParameter("QtyPendingCredit", 0, SearchParameter.ParamTestEnum.GreaterThan)

                ' Vend orders are matched on IsVendOrder = 1 and sorted by newest detail first.
                ' Otherwise a parameter group with OR logic takes IsVendOrder equal to 0 or null,
                ' sorted by product order code.
                If _IsVendOrder Then
                    db.AddSelectParameter("IsVendOrder", 1)
                    db.AddSelectParameter("InvoiceDetailID", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Descending)
                    db.DBSelectQuery(ClearRecords, _ds, dataadapter, 1)
                Else
                    db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                    db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    db.AddSelectParameter("IsVendOrder", 0, SearchParameter.ParamTestEnum.Equal, , , 1)
                    db.AddSelectParameter("IsVendOrder", Nothing, SearchParameter.ParamTestEnum.Null, , , 1)
                    db.DBSelectQuery(ClearRecords, _ds, dataadapter)
                End If
            Case DBFindEnum.SaleEntityAndCustomerPendingCredits
                'setup select parameters
                db.AddSelectParameter("SaleEntityID", Value)
                db.AddSelectParameter("CustomerSiteID", Value2)
                db.AddSelectParameter("QtyPendingCredit", 0, SearchParameter.ParamTestEnum.GreaterThan)

                If _IsVendOrder Then
                    db.AddSelectParameter("IsVendOrder", 1)
                    ' Same split as SaleEntityPendingCredits, with the customer site added as an
                    ' extra condition.
                    db.AddSelectParameter("InvoiceDetailID", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Descending)
                    db.DBSelectQuery(ClearRecords, _ds, dataadapter, 1)
                Else
                    db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                    db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    db.AddSelectParameter("IsVendOrder", 0, SearchParameter.ParamTestEnum.Equal, , , 1)
                    db.AddSelectParameter("IsVendOrder", Nothing, SearchParameter.ParamTestEnum.Null, , , 1)
                    db.DBSelectQuery(ClearRecords, _ds, dataadapter)
                End If
            Case DBFindEnum.ByProductIDPurchase
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("ProductID", Value)
                db.AddSelectParameter("DateFinalized", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.All
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("InvoiceDetailID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.Ascending)

                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.AllNoCredits
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("QtyShipped", 0, SearchParameter.ParamTestEnum.GreaterThan)

                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.SaleEntityRemainingOrders
                'setup select parameters
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("SaleEntityID", Value)
                db.AddSelectParameter("InvoiceID", Value2)
                ' Passed through as raw SQL: only lines with shipped quantity still above credited
                ' plus pending credit, i.e. lines that can still be credited.
                db.AddSelectParameter("QtyShipped > (QtyCredited + QtyPendingCredit)", 0, SearchParameter.ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)

            Case DBFindEnum.ByPostingID
                ' Joins Invoices to reach PostingID and sorts by ordering entity, then remote
                ' entity.
                db.AddJoinParameter("InvoiceDetails.InvoiceID", "Invoices.InvoiceID")
                db.AddSelectParameter("Invoices.PostingID", Value)
                db.AddSelectParameter("InvoiceDetails.OrderEntityID", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("InvoiceDetails.RemoteEntityID", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.ByInvoiceIDGroupAndPrintPriority
                ' Joins ProductGroups so lines come out ordered by the group's print priority and
                ' then by product order code.
                db.AddJoinParameter("InvoiceDetails.ProductGroupID", "ProductGroups.GroupID")
                db.AddSelectParameter("ProductGroups.PrintPriority", "", SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("InvoiceDetails.ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "InvoiceDetails.InvoiceID", Value)
            Case DBFindEnum.ByPostingIDGroupAndPrintPriority
                db.AddJoinParameter("InvoiceDetails.InvoiceID", "Invoices.InvoiceID")
                db.AddJoinParameter("InvoiceDetails.ProductGroupID", "ProductGroups.GroupID")
                db.AddSelectParameter("ProductGroups.PrintPriority", "", SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("InvoiceDetails.ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "Invoices.PostingID", Value)
            Case DBFindEnum.ByInvoiceIDAndOrderEntityID
                db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("OrderEntityID", Value2)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "InvoiceID", Value)
            Case DBFindEnum.ByInvoiceIDListAndProductCode
                ' getting records for all those invoices specified by a comma delimited BeginInvoiceID, EndInvoiceID and for credits
                db.AddSelectParameter("InvoiceID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.Ascending)  'contains BeginInvoiceID, EndInvoiceID list and the invoice id's connected to any credits.
                ' Value is an IN list of invoice IDs, while Value2 must match the product order
                ' code exactly.
                db.AddSelectParameter("ProductOrderCode", Value2)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.PhonecardsByInvoiceAndItemNumber
                ' Value is an invoice ID list such as "(-1,4,9)" and Value2 the comma-separated
                ' product order codes of the phone card items, rebuilt here from parsed numbers.
                Dim codes As New System.Text.StringBuilder("(-1")
                ' A part that is not a number makes CLng throw before any parameter is added. "12,
                ' 30" becomes "(-1,12,30)", the −1 keeping the list non-empty.
                For Each part As String In CStr(Value2).Split(","c)
                    codes.Append(",").Append(CLng(part.Trim()))
                Next
                codes.Append(")")
                db.AddSelectParameter("InvoiceID", Value, SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("ProductOrderCode", codes.ToString(), SearchParameter.ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
            Case DBFindEnum.ByPostingIDNotWebOrder
                db.AddJoinParameter("InvoiceDetails.InvoiceID", "Invoices.InvoiceID")
                db.AddSelectParameter("Invoices.PostingID", Value)
                db.AddSelectParameter("InvoiceDetails.IsWebOrder", False)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter)
        End Select
    End Function

    ''' <summary>
    ''' Adds the InvoiceID and sort parameters first and handles only
    ''' ByCreditInvoiceIDProductIDAndOrderEntity. Other types go to the four-argument overload,
    ''' which runs its own clear, InvoiceID and sort steps on top of those already added here.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        Dim db As Database
        Dim dataadapter As IDbDataAdapter

        db = GlobalSettings.Database

        'select the data adapter
        dataadapter = GlobalSettings.Database.TableAdapters.InvoiceDetails.DataAdapter

        'clear out list if this is to be a clear select
        If ClearRecords Then
            Clear()
        End If

        'reset the reader
        _iCurrentRow = 0

        'Add Invoice app if OrderWizard Invoice is filled in
        If _InvoiceID > 0 Then
            db.AddSelectParameter("InvoiceID", _InvoiceID)
        End If
        db.AddSelectParameter("ProductOrderCode", 0, SearchParameter.ParamTestEnum.NotNull, SearchParameter.OrderCriteriaEnum.Ascending)

        'set the select parameters based on the selection type
        Select Case Type
            Case DBFindEnum.ByCreditInvoiceIDProductIDAndOrderEntity
                db.AddSelectParameter("ProductID", Value2)
                db.AddSelectParameter("OrderEntityID", Value3)
                db.DBSelectQuery(ClearRecords, _ds, dataadapter, "CreditInvoiceID", Value)
            Case Else
                DBFind(ClearRecords, Type, Value, Value2)
        End Select
    End Function

    ''' <summary>
    ''' Date-range search without a bank account filter.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date) As Object
        Return DBFind(ClearRecords, type, Value, UserID, StartDate, EndDate, Nothing)
    End Function

    ''' <summary>
    ''' UserID, bank account and an inclusive DateFinalized range are added to the shared database
    ''' parameters before the three-argument DBFind adds its own and runs the query. UserID 0 and a
    ''' null or empty bank list leave those conditions out.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountList As BankAccountList) As Object
        Dim db As Database
        db = GlobalSettings.Database

        If UserID > 0 Then
            db.AddSelectParameter("UserID", UserID)
        End If

        If Not BankAccountList Is Nothing Then
            If BankAccountList.Count > 0 Then
                ' The list string from MakeBankAccountListString is placed directly after IN in a
                ' raw subquery on Invoices.
                db.AddSelectParameter(" InvoiceID IN (SELECT InvoiceID FROM Invoices where BankAccountID IN " & BankAccountList.MakeBankAccountListString & ")", 0, SearchParameter.ParamTestEnum.Passthrough)
            End If
        End If

        db.AddSelectParameter("DateFinalized", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("DateFinalized", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)

        DBFind(ClearRecords, type, Value)
    End Function

    ''' <summary>
    ''' The vend-order flag is stored on the list before searching. The
    ''' FilterOrderPostByOnsiteCustomer option decides whether CustomerID is added as a condition.
    ''' </summary>
    Public Function DBFindUnpostedCredits(ByVal SaleEntityID As Integer, ByVal CustomerID As Integer, ByVal IsVendOrder As Boolean) As Object
        _IsVendOrder = IsVendOrder
        If GlobalSettings.UserOptions.FilterOrderPostByOnsiteCustomer Then
            DBFind(True, DBFindEnum.SaleEntityAndCustomerPendingCredits, SaleEntityID, CustomerID)
        Else
            DBFind(True, DBFindEnum.SaleEntityPendingCredits, SaleEntityID)
        End If
    End Function

    Public Enum DBSumEnum
        CommissionExemptAmount = 1
        SubTotalByCreditInvoiceIDAndInvoiceID
        CommissionExemptAmountByCreditInvoiceIDAndInvoiceID

    End Enum

    ''' <summary>
    ''' PriceListID is handled only by BuildUniqueIDList.
    ''' </summary>
    Public Enum BuildListTypeEnum
        InvoiceID = 0

        ProductID = 1
        CreditInvoiceID = 2
        OrderEntityID = 3
        PriceListID = 4
    End Enum

    ''' <summary>
    ''' Sums one column over database rows matching both the credit invoice and the invoice. The
    ''' Double result is converted to Integer. A type with no case here runs no query and returns 0.
    ''' </summary>
    Public Shared Function DBSum(ByVal Type As DBSumEnum, ByVal Value As Object, ByVal Value2 As Object) As Integer
        Dim dataadapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InvoiceDetails.DataAdapter
        Dim db As Database = GlobalSettings.Database
        Dim Results As Double
        Select Case Type
            Case DBSumEnum.SubTotalByCreditInvoiceIDAndInvoiceID

                db.AddSelectParameter("CreditInvoiceID", Value)
                db.AddSelectParameter("InvoiceID", Value2)

                Results = db.DBSumQuery(dataadapter, "SubTotalAmount")

            Case DBSumEnum.CommissionExemptAmountByCreditInvoiceIDAndInvoiceID

                db.AddSelectParameter("CreditInvoiceID", Value)
                db.AddSelectParameter("InvoiceID", Value2)

                Results = db.DBSumQuery(dataadapter, "CommissionExemptAmount")

        End Select
        Return CType(Results, Integer)
    End Function


    ''' <summary>
    ''' Sums CommissionExemptAmount over one invoice's database rows; other types return 0.
    ''' </summary>
    Public Shared Function DBSum(ByVal Type As DBSumEnum, ByVal Value As Object) As Integer

        Dim dataadapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InvoiceDetails.DataAdapter
        Dim db As Database = GlobalSettings.Database
        Dim Results As Double
        Select Case Type

            Case DBSumEnum.CommissionExemptAmount
                db.AddSelectParameter("InvoiceID", Value)

                Results = db.DBSumQuery(dataadapter, "CommissionExemptAmount")
        End Select
        Return CType(Results, Integer)
    End Function

    ''' <summary>
    ''' Filters the loaded table with DataTable.Select syntax, e.g. "InvoiceID = 12". It ignores any
    ''' filter set on the list itself.
    ''' </summary>
    Public Function SelectRows(ByVal SelectCriteria As String) As dsInvoiceDetails.InvoiceDetailsRow()
        Return CType(_table.Select(SelectCriteria), dsInvoiceDetails.InvoiceDetailsRow())
    End Function

    ''' <summary>
    ''' Builds a distinct list such as "(-1,3,7)". A comma is appended first, so searching for
    ''' ",id," also matches an ID already at the end; when it matches, the trailing comma is cut off
    ''' again. For entities 3, 3, 7: "(-1,3", then ",3," is found and trimmed, then "(-1,3,7".
    ''' </summary>
    Public Function BuildInvoiceOrderEntityIDList() As String
        Dim Result As String

        Result = "(-1"

        Dim Row As InvoiceDetail
        For Each Row In Me
            Result += ","
            If Result.IndexOf("," & Row.OrderEntityID.ToString & ",") = -1 Then
                'If result doesn't contain ",orderentityid"
                Result += Row.OrderEntityID.ToString
            Else
                'If result contains the new id.  Cut off the comma and don't add the id again
                Result = Microsoft.VisualBasic.Left(Result, Result.Length - 1)
            End If
        Next

        Result += ")"

        Return Result
    End Function

    ''' <summary>
    ''' Appends one value per enumerated detail without removing duplicates, after a leading −1 that
    ''' keeps the list non-empty.
    ''' </summary>
    Public Function BuildIDList(ByVal ListType As BuildListTypeEnum) As String
        Dim Result As New System.Text.StringBuilder

        Result.Append("(-1")

        Dim Row As InvoiceDetail
        For Each Row In Me
            Result.Append(",")
            Select Case ListType
                Case BuildListTypeEnum.InvoiceID
                    Result.Append(Row.InvoiceID)
                Case BuildListTypeEnum.ProductID
                    Result.Append(Row.ProductID)
                Case BuildListTypeEnum.CreditInvoiceID
                    Result.Append(Row.CreditInvoiceID)
                Case BuildListTypeEnum.OrderEntityID
                    Result.Append(Row.OrderEntityID)
            End Select
        Next

        Result.Append(")")
        Return Result.ToString

    End Function

    ''' <summary>
    ''' Same list format as BuildIDList, but each value appears once, compared as text.
    ''' </summary>
    Public Function BuildUniqueIDList(ByVal ListType As BuildListTypeEnum) As String
        Dim Result As New System.Text.StringBuilder
        Dim Added As New System.Collections.Generic.HashSet(Of String)

        Result.Append("(-1")

        Dim Row As InvoiceDetail
        For Each Row In Me

            Dim val As String = String.Empty
            Select Case ListType
                Case BuildListTypeEnum.InvoiceID
                    val = Row.InvoiceID.ToString()
                Case BuildListTypeEnum.ProductID
                    val = Row.ProductID.ToString()
                Case BuildListTypeEnum.CreditInvoiceID
                    val = Row.CreditInvoiceID.ToString()
                Case BuildListTypeEnum.OrderEntityID
                    val = Row.OrderEntityID.ToString()
                Case BuildListTypeEnum.PriceListID
                    ' The price list is the one on the row's customer site detail; a site without one adds -1.
                    Dim SiteDetail As CustomerDetail = GlobalSettings.CustomerSiteDetails.Find(Row.CustomerSIteID)
                    val = If(SiteDetail Is Nothing, -1, SiteDetail.PriceListID.ToString())
            End Select

            If Not Added.Contains(val) Then
                Added.Add(val)
                Result.Append(",").Append(val)
            End If
        Next

        Result.Append(")")
        Return Result.ToString

    End Function

    Public Enum AdjustOptions
        AdjustDetails
        CalculateOnly
    End Enum

    ''' <summary>
    ''' Compares the four taxes summed line by line with tax on each tax kind's subtotal and adds
    ''' the differences to ResidentTaxes and ResidentTotal. With AdjustDetails it also spreads each
    ''' difference over the lines. If lines sum to 81 while the subtotal tax is 82, both outputs
    ''' gain 1 and one line's tax gains 1.
    ''' </summary>
    Public Sub AdjustForSubtotalTaxes(ByRef ResidentTaxes As Long, ByRef ResidentTotal As Long, ByVal AdjustOption As AdjustOptions)
        Dim strTax1Subtotal As Integer = 0
        Dim strTax2Subtotal As Integer = 0
        Dim strTax3Subtotal As Integer = 0
        Dim strTax4Subtotal As Integer = 0
        Dim strTax1Rate As Integer = 0
        Dim strTax2Rate As Integer = 0
        Dim strTax3Rate As Integer = 0
        Dim strTax4Rate As Integer = 0
        Dim Results As Integer = 0
        Dim TaxAmount2 As Integer = 0
        Dim TaxAmount3 As Integer = 0
        Dim TaxAmount4 As Integer = 0

        Dim Tax1Difference As Integer = 0
        Dim Tax2Difference As Integer = 0
        Dim Tax3Difference As Integer = 0
        Dim Tax4Difference As Integer = 0

        Dim CurrentInvoiceItemList As String = ""
        Dim FilterGroupID As Long = 0
        Dim Subtotal As Long = 0
        Dim TaxAmount1 As Long = Results
        Dim Total As Long = 0
        Dim ItemCount As Long = 0
        Dim ZeroCounts As Boolean = True
        Dim ExcludeIndigentItems As Boolean = False
        Dim IncludeCreditQty As Boolean = False
        Dim NumOrders As Integer = 0
        Dim CommissionAmount As Long = 0
        Dim MultipleInvoices As Boolean = False
        Dim TotalAllTaxes As Boolean = False
        Dim CommissionExemptAmount As Integer = 0
        Dim PropertyCount As Integer = 0

        ' An empty criteria string takes every table row, and passing False for the subtotal mode
        ' keeps the per-line amounts. This call also resets the public total fields.
        GetTotals(CurrentInvoiceItemList, FilterGroupID, Subtotal, TaxAmount1, Total, ItemCount, ZeroCounts, ExcludeIndigentItems, IncludeCreditQty, NumOrders, CommissionAmount, MultipleInvoices, TotalAllTaxes, TaxAmount2, TaxAmount3, TaxAmount4, CommissionExemptAmount, PropertyCount, 0, False)
        Results = TaxAmount1

        ' Walks the list through its enumerator, which follows an active filter, whereas GetTotals
        ' above read every table row.
        GetSubtotalsByTax(strTax1Subtotal, strTax2Subtotal, strTax3Subtotal, strTax4Subtotal, strTax1Rate, strTax2Rate, strTax3Rate, strTax4Rate)
        Tax1Difference = (CalculateTax(strTax1Subtotal, strTax1Rate) - Results) ' Difference
        Tax2Difference = (CalculateTax(strTax2Subtotal, strTax2Rate) - TaxAmount2) ' Difference
        Tax3Difference = (CalculateTax(strTax3Subtotal, strTax3Rate) - TaxAmount3) ' Difference
        Tax4Difference = (CalculateTax(strTax4Subtotal, strTax4Rate) - TaxAmount4) ' Difference

        ResidentTaxes += Tax1Difference + Tax2Difference + Tax3Difference + Tax4Difference
        ResidentTotal += Tax1Difference + Tax2Difference + Tax3Difference + Tax4Difference

        If AdjustOption = AdjustOptions.AdjustDetails Then
            AdjustForSubtotalTaxDifference(Taxes.Tax1, Tax1Difference)
            AdjustForSubtotalTaxDifference(Taxes.Tax2, Tax2Difference)
            AdjustForSubtotalTaxDifference(Taxes.Tax3, Tax3Difference)
            AdjustForSubtotalTaxDifference(Taxes.Tax4, Tax4Difference)
        End If

    End Sub

    ''' <summary>
    ''' Returns the shipped line with the lowest resident price. An earlier line wins a tie, and the
    ''' result is Nothing when no line has shipped quantity.
    ''' </summary>
    Public Function FindCheapestItem() As InvoiceDetail
        Dim Result As InvoiceDetail = Nothing

        Dim Detail As InvoiceDetail
        For Each Detail In Me
            If (Result Is Nothing OrElse Detail.ResidentPrice < Result.ResidentPrice) AndAlso (Detail.QtyShipped > 0) Then
                Result = Detail
            End If
        Next

        Return Result
    End Function

    Public Enum FindTypeEnum
        InvoiceDetailID
    End Enum

    ''' <summary>
    ''' More than one matching row throws and none returns Nothing. The detail is built without a
    ''' parent list, unlike the ones from Item and the enumerator.
    ''' </summary>
    Public Function Find(ByVal FindType As FindTypeEnum, ByVal Value As Object) As InvoiceDetail
        Dim Details As dsInvoiceDetails.InvoiceDetailsRow()

        Select Case FindType
            Case FindTypeEnum.InvoiceDetailID
                Details = _table.Select("InvoiceDetailID = " & Value.ToString)
        End Select

        If Details.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple invoice details found with the same identifier.")
        ElseIf Details.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New InvoiceDetail(Details(0))
        End If
    End Function

    ''' <summary>
    ''' Distinct product IDs in first-seen order, e.g. "(-1,5,8)".
    ''' </summary>
    Public Function BuildProductIDList() As String
        Dim Result As String

        Result = "(-1"

        Dim ProductIDs As New ArrayList

        Dim Row As InvoiceDetail
        For Each Row In Me
            If Not ProductIDs.Contains(Row.ProductID) Then
                ProductIDs.Add(Row.ProductID)
                Result += "," & Row.ProductID
            End If
        Next

        Result += ")"

        Return Result
    End Function

    Public Enum SumEnum
        Subtotal
    End Enum

    ''' <summary>
    ''' Only Subtotal is handled; any other value throws NotImplementedException.
    ''' </summary>
    Public Function Sum(ByVal Type As SumEnum) As Long
        Dim Detail As InvoiceDetail
        Dim Result As Long = 0

        Select Case Type
            Case SumEnum.Subtotal
                For Each Detail In Me
                    Result += Detail.SubTotalAmount
                Next
            Case Else
                Throw New NotImplementedException("Unhandled Sum Enum")
        End Select

        Return Result
    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh wrapper on each read, indexing FilteredRows when the base class's filter is
    ''' active and the table otherwise, so index meaning depends on the filter state.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As InvoiceDetail
        Get
            If Not _bFilterActive Then
                Return New InvoiceDetail(_table(index), Me)
            Else
                Return New InvoiceDetail(FilteredRows(index), Me)
            End If
        End Get
        Set(ByVal Value As InvoiceDetail)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The live form indexes the parent table or its filtered rows at each step and checks Count on
    ''' every MoveNext, so rows added or removed during a loop shift what it returns. The locked
    ''' form walks a snapshot instead.
    ''' </summary>
    Public Class InvoiceDetailsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of InvoiceDetail)

        ''' <summary>
        ''' Starts before the first row, so the first MoveNext lands on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As InvoiceDetailList

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As dsInvoiceDetails.InvoiceDetailsDataTable, ByVal ParentList As InvoiceDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' The snapshot is taken once with the current filter and sort, keeping only
                ' current rows. Later changes to the table don't change which rows it yields.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As InvoiceDetail Implements System.Collections.Generic.IEnumerator(Of InvoiceDetail).Current
            Get
                Dim row As dsInvoiceDetails.InvoiceDetailsRow

                If _IsLocked Then
                    Return New InvoiceDetail(_rows(_iCurrentRow), _ParentList)
                ElseIf _ParentList.IsFilterActive Then
                    Return New InvoiceDetail(_ParentList.FilteredRows(_iCurrentRow), _ParentList)
                Else
                    row = _ParentList._table(_iCurrentRow)
                    Return New InvoiceDetail(row, _ParentList)
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

    ''' <summary>
    ''' Only the exact InvoiceDetail type is accepted; a derived type is rejected. Its row is added
    ''' to this table, which fails if the row belongs to another table.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As libLockdown.InvoiceDetail)
        If value.GetType Is GetType(InvoiceDetail) Then
            _table.AddInvoiceDetailsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, InvoiceDetail))
    End Sub

    ''' <summary>
    ''' Refuses while a filter is active, then removes the first table row with the same
    ''' InvoiceDetailID. Exit For stops the loop at once, since removing from Rows while enumerating
    ''' it would break the enumeration. Rows.Remove takes the row out of the table at once rather
    ''' than marking it deleted, so no pending delete is left for a later update. No match returns
    ''' False.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As libLockdown.InvoiceDetail) As Boolean
        Dim r As dsInvoiceDetails.InvoiceDetailsRow

        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each r In _table.Rows
            If r.InvoiceDetailID = value.InvoiceDetailID Then
                _table.Rows.Remove(r)
                Remove = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Live enumerator: For Each on the list sees the table as it is at each step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of libLockdown.InvoiceDetail)
        Return New InvoiceDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Snapshot enumerator over the current filter and sort.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of InvoiceDetail)
        Return New InvoiceDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

End Class
