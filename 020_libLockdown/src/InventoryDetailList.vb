' Holds inventory detail rows in a typed dataset table and hands them out as InventoryDetail
' objects that point back to this list. The DBFind overloads put criteria on
' GlobalSettings.Database and load the matching rows into _ds; SelectRows, Find and the totals
' methods then work in memory on _table. The totals methods sum price times quantity and the four
' tax amounts. InventoryAdjustment checks the loaded lines, posts one adjustment transaction and
' passes each line to ProcessInventoryAdjustmentDetail inside one database transaction. The nested
' enumerator reads the live table, the parent's filtered rows, or a snapshot taken when it was
' created.
Imports clDatabase
Imports System.Text

''' <summary>
''' The constructor gives the base collection this class's dataset and table through _Baseds and
''' Basetable, so base-class operations and the code here work on the same rows.
''' </summary>
Public Class InventoryDetailList
    Inherits TableCollectionBase(Of InventoryDetail)

    ''' <summary>
    ''' Typed dataset that every DBSelectQuery call in this class fills; details built by
    ''' NewInventoryDetail and NewPOReceiptDetail are bound to it.
    ''' </summary>
    Protected _ds As dsInventoryDetails
    ''' <summary>
    ''' The InventoryDetails table of _ds, read by SelectRows, Find, Item, Add, Remove and the
    ''' enumerator; it holds only rows already loaded or added, never a live view of the database.
    ''' </summary>
    Protected _table As dsInventoryDetails.InventoryDetailsDataTable

    ''' <summary>
    ''' Totals of the rows matching SelectCriteria, counted from zero: Goods holds the taxable
    ''' lines, NonTaxable the lines with no tax, Total the lines plus Taxes.
    ''' </summary>
    Public Function GetResidentTotals(ByVal SelectCriteria As String, ByRef Goods As Long, ByRef NonTaxable As Long, ByRef Taxes As Long, ByRef Total As Long) As Long
        ' SubTotal and ItemCount are still filled by the call below but are not handed back to the
        ' caller.
        Dim SubTotal As Long
        Dim ItemCount As Long
        ' Forwards with ZeroCounts on, credits folded into SubTotal (SeparateCredits False) and
        ' the taxable split on, so Goods and NonTaxable receive TaxableTotal and TaxExemptTotal.
        ' The literal zeros in the four per-tax slots and the two credit slots mean those sums are
        ' computed and then discarded.
        Return GetResidentTotals(SelectCriteria, SubTotal, Taxes, Total, ItemCount, True, 0, 0, 0, 0, 0, 0, False, True, Goods, NonTaxable)
    End Function

    Public Function GetResidentTotals(ByVal SelectCriteria As String, _
                                        ByRef SubTotal As Long, _
                                        ByRef Taxes As Long, _
                                        ByRef Total As Long, _
                                        ByRef ItemCount As Long, _
                                        ByVal ZeroCounts As Boolean) As Long

        ' The literal zeros in the Tax1Total to Tax4Total slots mean the per-tax sums are thrown
        ' away; credits and the taxable split are turned off further down the chain.
        Return GetResidentTotals(SelectCriteria, SubTotal, Taxes, Total, ItemCount, ZeroCounts, 0, 0, 0, 0)
    End Function

    Public Function GetResidentTotals(ByVal SelectCriteria As String, _
                                        ByRef SubTotal As Long, _
                                        ByRef Taxes As Long, _
                                        ByRef Total As Long, _
                                        ByRef ItemCount As Long, _
                                        ByVal ZeroCounts As Boolean, _
                                        ByRef Tax1Total As Integer, _
                                        ByRef Tax2Total As Integer, _
                                        ByRef Tax3Total As Integer, _
                                        ByRef Tax4Total As Integer) As Long

        ' With SeparateCredits False, negative-quantity lines are added into SubTotal and Taxes
        ' along with the sales, and OrderCredits and TaxCredits change only when ZeroCounts clears
        ' them.
        Return GetResidentTotals(SelectCriteria, SubTotal, Taxes, Total, ItemCount, ZeroCounts, Tax1Total, Tax2Total, Tax3Total, Tax4Total, 0, 0, False)
    End Function


    Public Function GetResidentTotals(ByVal SelectCriteria As String, _
                                        ByRef SubTotal As Long, _
                                        ByRef Taxes As Long, _
                                        ByRef Total As Long, _
                                        ByRef ItemCount As Long, _
                                        ByVal ZeroCounts As Boolean, _
                                        ByRef Tax1Total As Integer, _
                                        ByRef Tax2Total As Integer, _
                                        ByRef Tax3Total As Integer, _
                                        ByRef Tax4Total As Integer, _
                                        ByRef OrderCredits As Long, _
                                        ByRef TaxCredits As Long, _
                                        ByVal SeparateCredits As Boolean) As Long

        ' SeparateTaxable False leaves TaxableTotal and TaxExemptTotal untouched apart from the
        ' zeroing step.
        Return GetResidentTotals(SelectCriteria, SubTotal, Taxes, Total, ItemCount, ZeroCounts, Tax1Total, Tax2Total, Tax3Total, Tax4Total, OrderCredits, TaxCredits, SeparateCredits, False, 0, 0)
    End Function

    ''' <summary>
    ''' Calls GetResidentTotalsCalculateTax for each inventory detail with the correct tax rates.
    ''' </summary>
    ''' <param name="SelectCriteria">The select criteria for the list of inventory details to use.</param>
    ''' <param name="SubTotal">The sub total amount.</param>
    ''' <param name="Taxes">The tax amount.</param>
    ''' <param name="Total">The total amount.</param>
    ''' <param name="ItemCount">The item count.</param>
    ''' <param name="ZeroCounts">Flag if the counts should be zeroed.</param>
    ''' <param name="Tax1Total">The tax 1 amount.</param>
    ''' <param name="Tax2Total">The tax 2 amount.</param>
    ''' <param name="Tax3Total">The tax 3 amount.</param>
    ''' <param name="Tax4Total">The tax 4 amount.</param>
    ''' <param name="OrderCredits">The order credits amount.</param>
    ''' <param name="TaxCredits">The tax credits amount.</param>
    ''' <param name="SeparateCredits">Flag if the credits should be separated.</param>
    ''' <param name="SeparateTaxable">Flag if the taxables should be separated.</param>
    ''' <param name="TaxableTotal">The taxable amount.</param>
    ''' <param name="TaxExemptTotal">The tax exempt amount.</param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Public Function GetResidentTotals(ByVal SelectCriteria As String, _
                                        ByRef SubTotal As Long, _
                                        ByRef Taxes As Long, _
                                        ByRef Total As Long, _
                                        ByRef ItemCount As Long, _
                                        ByVal ZeroCounts As Boolean, _
                                        ByRef Tax1Total As Integer, _
                                        ByRef Tax2Total As Integer, _
                                        ByRef Tax3Total As Integer, _
                                        ByRef Tax4Total As Integer, _
                                        ByRef OrderCredits As Long, _
                                        ByRef TaxCredits As Long, _
                                        ByVal SeparateCredits As Boolean, _
                                        ByVal SeparateTaxable As Boolean, _
                                        ByRef TaxableTotal As Long, _
                                        ByRef TaxExemptTotal As Long) As Long

        ' With ZeroCounts False, the outputs keep the caller's values and this call adds to them.
        ' This lets several criteria be summed into the same variables, e.g. a first call with
        ' True and a second with False. Total stays consistent because it is rebuilt at the end
        ' from the accumulated SubTotal and Taxes.
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Tax1Total = 0
            Tax2Total = 0
            Tax3Total = 0
            Tax4Total = 0
            Total = 0
            ItemCount = 0
            OrderCredits = 0
            TaxCredits = 0
            TaxableTotal = 0
            TaxExemptTotal = 0
        End If

        ' Per-row amounts used only by the taxable split below; they are reset for every row so a
        ' credit line under SeparateCredits adds nothing to TaxableTotal or TaxExemptTotal.
        Dim lngCurrentTaxableTotal As Long
        Dim lngCurrentTaxAmount As Long
        Dim iRow As dsInventoryDetails.InventoryDetailsRow

        ' SelectRows filters only rows already in _table; an empty criteria string makes
        ' DataTable.Select return every current row.
        For Each iRow In SelectRows(SelectCriteria)

            'tax totals
            Tax1Total += iRow.TaxAmount
            ' The four per-tax totals grow for every selected row, including credit lines,
            ' whatever SeparateCredits says.
            Tax2Total += iRow.TaxAmount2
            Tax3Total += iRow.TaxAmount3
            Tax4Total += iRow.TaxAmount4

            ' Left at zero in the SeparateCredits branch, so with credits separated the taxable
            ' and tax-exempt totals receive nothing from any row.
            lngCurrentTaxableTotal = 0
            lngCurrentTaxAmount = 0
            If SeparateCredits Then
                ' A positive quantity counts as a sale; zero or negative quantities go to the
                ' credit totals. Example: ResidentPrice 250 and QtyOrdered -2 add -500 to
                ' OrderCredits, so credits build up as negative amounts.
                If iRow.QtyOrdered > 0 Then

                    'subtotals
                    SubTotal += (iRow.ResidentPrice * iRow.QtyOrdered)
                    'tax totals
                    Taxes += (iRow.TaxAmount + iRow.TaxAmount2 + iRow.TaxAmount3 + iRow.TaxAmount4)
                Else

                    ' A zero-quantity line also lands here: it adds 0 to OrderCredits, but its tax
                    ' amounts still go into TaxCredits.
                    OrderCredits += (iRow.ResidentPrice * iRow.QtyOrdered)
                    TaxCredits += (iRow.TaxAmount + iRow.TaxAmount2 + iRow.TaxAmount3 + iRow.TaxAmount4)
                End If
            Else
                'tax totals
                Taxes += (iRow.TaxAmount + iRow.TaxAmount2 + iRow.TaxAmount3 + iRow.TaxAmount4)

                'subtotals
                SubTotal += (iRow.ResidentPrice * iRow.QtyOrdered)
                ' Extended price of the line, e.g. ResidentPrice 400 times QtyOrdered 3 gives
                ' 1200, later routed to TaxableTotal or TaxExemptTotal.
                lngCurrentTaxableTotal = (iRow.ResidentPrice * iRow.QtyOrdered)
                lngCurrentTaxAmount = (iRow.TaxAmount + iRow.TaxAmount2 + iRow.TaxAmount3 + iRow.TaxAmount4)
            End If

            If SeparateTaxable Then
                ' A line counts as tax exempt only when all four tax amounts are exactly zero; any
                ' non-zero amount, even a negative one on a credit, puts its extended price in
                ' TaxableTotal.
                If iRow.TaxAmount = 0 AndAlso iRow.TaxAmount2 = 0 AndAlso iRow.TaxAmount3 = 0 AndAlso iRow.TaxAmount4 = 0 Then
                    TaxExemptTotal += lngCurrentTaxableTotal
                Else 'taxable
                    TaxableTotal += lngCurrentTaxableTotal
                End If
            End If

            'counts
            ItemCount += iRow.QtyOrdered

        Next

        'calc totals
        Total = SubTotal + Taxes

    End Function

    ''' <summary>
    ''' Totals the selected rows for one product price and one customer, then asks CustomerDetail to
    ''' split the taxable part into a base price and taxes. Taxability is decided once from Price
    ''' and Detail for all rows. GetResidentTotalsCalculateTax instead looks up a price for each
    ''' row.
    ''' </summary>
    Public Sub GetResidentTotalsPerProductCalculateTax(ByVal SelectCriteria As String, _
                                        ByRef Total As Long, _
                                        ByRef ItemCount As Long, _
                                        ByRef Tax1Total As Integer, _
                                        ByRef Tax2Total As Integer, _
                                        ByRef Tax3Total As Integer, _
                                        ByRef Tax4Total As Integer, _
                                        ByRef TaxableTotal As Long, _
                                        ByRef TaxExemptTotal As Long, _
                                        ByVal Price As ProductPrice, _
                                        ByVal IsWeb As Boolean, _
                                        ByVal Detail As CustomerDetail, _
                                        ByRef TaxableTotalUnrounded As Double, _
                                        ByRef TaxAmount1Unrounded As Double, _
                                        ByRef TaxAmount2Unrounded As Double, _
                                        ByRef TaxAmount3Unrounded As Double, _
                                        ByRef TaxAmount4Unrounded As Double)
        Dim arDetails() As dsInventoryDetails.InventoryDetailsRow

        ' The rows are fetched once; all totals below come from this array.
        arDetails = SelectRows(SelectCriteria)

        ' Every output is cleared unconditionally; unlike GetResidentTotals there is no option to
        ' accumulate across calls.
        Total = 0
        Tax1Total = 0
        Tax2Total = 0
        Tax3Total = 0
        Tax4Total = 0
        ItemCount = 0
        TaxableTotal = 0
        TaxExemptTotal = 0
        TaxableTotalUnrounded = 0
        TaxAmount1Unrounded = 0
        TaxAmount2Unrounded = 0
        TaxAmount3Unrounded = 0
        TaxAmount4Unrounded = 0

        Dim iTaxRate1 As Integer
        Dim iTaxRate2 As Integer
        Dim iTaxRate3 As Integer
        Dim iTaxRate4 As Integer

        'set all tax rates to zero if the product is not to be taxed
        iTaxRate1 = (If(IsWeb, _
                                    If(Price.WebTaxable, Detail.WebTaxRate, 0), _
                                    If(Price.IsTaxable, Detail.TaxRate, 0)))
        ' Each rate follows the same pattern. IsWeb picks the web flag and web rate, otherwise the
        ' regular flag and rate. Example: IsWeb False, Price.IsTaxable True and IsTaxable2 False
        ' give iTaxRate1 = Detail.TaxRate and iTaxRate2 = 0.
        iTaxRate2 = (If(IsWeb, _
                                    If(Price.WebTaxable2, Detail.WebTaxRate2, 0), _
                                    If(Price.IsTaxable2, Detail.TaxRate2, 0)))
        iTaxRate3 = (If(IsWeb, _
                                    If(Price.WebTaxable3, Detail.WebTaxRate3, 0), _
                                    If(Price.IsTaxable3, Detail.TaxRate3, 0)))
        iTaxRate4 = (If(IsWeb, _
                                    If(Price.WebTaxable4, Detail.WebTaxRate4, 0), _
                                    If(Price.IsTaxable4, Detail.TaxRate4, 0)))


        Dim lngUnitTotal As Long
        Dim lngTaxExemptResult As Long

        Dim iRow As dsInventoryDetails.InventoryDetailsRow

        For Each iRow In arDetails

            ' Extended resident price of the line, e.g. 500 times 3 gives 1500.
            lngUnitTotal = iRow.ResidentPrice * iRow.QtyOrdered
            ' Exempt part of the line scaled by quantity, e.g. TaxExemptAmount 100 times 3 gives
            ' 300.
            lngTaxExemptResult = Price.TaxExemptAmount * iRow.QtyOrdered

            'determine if the item is taxable or not.
            If iTaxRate1 > 0 OrElse _
                iTaxRate2 > 0 OrElse _
                iTaxRate3 > 0 OrElse _
                iTaxRate4 > 0 Then
                ' At least one positive rate makes the product taxable, so only TaxExemptAmount
                ' per unit is exempt: 1500 with 300 exempt leaves 1200 taxable. With no positive
                ' rate the whole 1500 is exempt and the taxable amount passed on below is 0.
                TaxExemptTotal += lngTaxExemptResult
            Else
                TaxExemptTotal += lngUnitTotal
            End If
            ' Quantities add with their sign, so credit lines lower ItemCount.
            ItemCount += iRow.QtyOrdered

            Total += lngUnitTotal


        Next

        ' Total minus TaxExemptTotal is the taxable amount handed over. The return value becomes
        ' TaxableTotal. The tax totals and unrounded values were zeroed above and are not set
        ' anywhere else in this method, so whatever they hold afterwards comes from this call.
        If IsWeb Then
            TaxableTotal = Detail.GetBasePriceWeb(Price, Total - TaxExemptTotal, _
                                                        Tax1Total, _
                                                        Tax2Total, _
                                                        Tax3Total, _
                                                        Tax4Total, _
                                                        TaxableTotalUnrounded, _
                                                        TaxAmount1Unrounded, _
                                                        TaxAmount2Unrounded, _
                                                        TaxAmount3Unrounded, _
                                                        TaxAmount4Unrounded)
        Else
            ' Same split using the non-web base-price calculation on CustomerDetail.
            TaxableTotal = Detail.GetBasePrice(Price, Total - TaxExemptTotal, _
                                                        Tax1Total, _
                                                        Tax2Total, _
                                                        Tax3Total, _
                                                        Tax4Total, _
                                                        TaxableTotalUnrounded, _
                                                        TaxAmount1Unrounded, _
                                                        TaxAmount2Unrounded, _
                                                        TaxAmount3Unrounded, _
                                                        TaxAmount4Unrounded)
        End If


    End Sub

    ''' <summary>
    ''' Calculated based on the base price, NOT the resident price.
    ''' </summary>
    ''' <param name="SelectCriteria"></param>
    ''' <param name="Total"></param>
    ''' <param name="ItemCount"></param>
    ''' <param name="Tax1"></param>
    ''' <param name="Tax2"></param>
    ''' <param name="Tax3"></param>
    ''' <param name="Detail"></param>
    ''' <remarks></remarks>
    Public Sub GetResidentTotalsCalculateTax(ByVal SelectCriteria As String, _
                                        ByRef Total As Long, _
                                        ByRef ItemCount As Long, _
                                        ByRef Tax1 As Double, _
                                        ByRef Tax2 As Double, _
                                        ByRef Tax3 As Double, _
                                        ByRef Tax4 As Double, _
                                        ByRef Taxable As Double, _
                                        ByRef TaxExempt As Long, _
                                        ByVal Prices As ProductPriceList, _
                                        ByVal IsWeb As Boolean, _
                                        ByVal Detail As CustomerDetail)

        ' The price is looked up per row by product and the customer's PriceListID, and the
        ' base-price split runs once per row. Literal zeros fill the four rounded tax slots, so
        ' only the Double unrounded results are kept and summed.
        Dim arDetails() As dsInventoryDetails.InventoryDetailsRow

        arDetails = SelectRows(SelectCriteria)

        Total = 0
        ItemCount = 0
        Tax1 = 0
        Tax2 = 0
        Tax3 = 0
        Tax4 = 0
        Taxable = 0
        TaxExempt = 0

        Dim lngUnitTotal As Long
        Dim lngTaxExemptResult As Long
        Dim id As dsInventoryDetails.InventoryDetailsRow
        Dim p As ProductPrice

        For Each id In arDetails

            ' The ProductPrice for this row's product in the customer's price list; its taxable
            ' flags and TaxExemptAmount drive everything else computed for the row.
            p = Prices.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList, id.ProductID, Detail.PriceListID)

            Dim iTaxRate1 As Integer
            Dim iTaxRate2 As Integer
            Dim iTaxRate3 As Integer
            Dim iTaxRate4 As Integer

            'set all tax rates to zero if the product is not to be taxed
            iTaxRate1 = (If(IsWeb, _
                                        If(p.WebTaxable, Detail.WebTaxRate, 0), _
                                        If(p.IsTaxable, Detail.TaxRate, 0)))
            ' Same web or regular selection as in GetResidentTotalsPerProductCalculateTax, but
            ' worked out per row from that row's own price record.
            iTaxRate2 = (If(IsWeb, _
                                        If(p.WebTaxable2, Detail.WebTaxRate2, 0), _
                                        If(p.IsTaxable2, Detail.TaxRate2, 0)))
            iTaxRate3 = (If(IsWeb, _
                                        If(p.WebTaxable3, Detail.WebTaxRate3, 0), _
                                        If(p.IsTaxable3, Detail.TaxRate3, 0)))
            iTaxRate4 = (If(IsWeb, _
                                        If(p.WebTaxable4, Detail.WebTaxRate4, 0), _
                                        If(p.IsTaxable4, Detail.TaxRate4, 0)))


            ' Extended resident price of this row; it goes into Total whether or not the row is
            ' taxable.
            lngUnitTotal = id.ResidentPrice * id.QtyOrdered
            ' Cleared per row so the exempt amount never carries over from the previous row.
            lngTaxExemptResult = 0

            ' A Dim with an initializer inside the loop runs again on every pass, so these start
            ' at zero for each row and hold only this row's results.
            Dim taxableunrounded As Double = 0
            Dim tax1unrounded As Double = 0
            Dim tax2unrounded As Double = 0
            Dim tax3unrounded As Double = 0
            Dim tax4unrounded As Double = 0

            'determine if the item is taxable or not.
            If iTaxRate1 > 0 OrElse _
                iTaxRate2 > 0 OrElse _
                iTaxRate3 > 0 OrElse _
                iTaxRate4 > 0 Then
                ' At least one positive rate: only TaxExemptAmount per unit is exempt. Example:
                ' price 500, qty 3, TaxExemptAmount 100 gives an exempt 300 and a taxable 1200.
                lngTaxExemptResult = p.TaxExemptAmount * id.QtyOrdered
            Else
                ' No positive rate: the whole extended price is exempt, so the amount passed to
                ' the base-price call below is 0.
                lngTaxExemptResult = lngUnitTotal
            End If

            TaxExempt += lngTaxExemptResult
            ItemCount += id.QtyOrdered

            Total += lngUnitTotal

            ' Hands the row's taxable amount (unit total minus exempt part) to the web or regular
            ' base-price calculation; the unrounded locals receive this row's results.
            If IsWeb Then
                Detail.GetBasePriceWeb(p, lngUnitTotal - lngTaxExemptResult, 0, 0, 0, 0, _
                                            taxableunrounded, _
                                            tax1unrounded, _
                                            tax2unrounded, _
                                            tax3unrounded, _
                                            tax4unrounded)
            Else
                Detail.GetBasePrice(p, lngUnitTotal - lngTaxExemptResult, 0, 0, 0, 0, _
                                            taxableunrounded, _
                                            tax1unrounded, _
                                            tax2unrounded, _
                                            tax3unrounded, _
                                            tax4unrounded)
            End If
            ' Taxable and Tax1 to Tax4 are Double sums of the unrounded per-row values; no
            ' rounding is done in this method.
            Taxable += taxableunrounded
            Tax1 += tax1unrounded
            Tax2 += tax2unrounded
            Tax3 += tax3unrounded
            Tax4 += tax4unrounded


        Next

    End Sub

    Public Function GetWholesaleTotals(ByVal SelectCriteria As String, _
                                    ByRef SubTotal As Long, _
                                    ByRef Taxes As Long, _
                                    ByRef Total As Long, _
                                    ByRef ItemCount As Long, _
                                    ByVal ZeroCounts As Boolean) As Long

        ' Forwards with credits folded into SubTotal and Taxes; the literal zeros in the credit
        ' slots discard the credit outputs.
        Return GetWholesaleTotals(SelectCriteria, SubTotal, Taxes, Total, ItemCount, ZeroCounts, 0, 0, False)
    End Function

    Public Function GetWholesaleTotals(ByVal SelectCriteria As String, _
                                    ByRef SubTotal As Long, _
                                    ByRef Taxes As Long, _
                                    ByRef Total As Long, _
                                    ByRef ItemCount As Long, _
                                    ByVal ZeroCounts As Boolean, _
                                    ByRef OrderCredits As Long, _
                                    ByRef TaxCredits As Long, _
                                    ByVal SeparateCredits As Boolean) As Long

        ' False lets repeated calls accumulate into the caller's variables, as in
        ' GetResidentTotals.
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
            OrderCredits = 0
            TaxCredits = 0
        End If

        Dim id As dsInventoryDetails.InventoryDetailsRow

        ' Same shape as GetResidentTotals but priced at VendorPrice. There are no per-tax totals
        ' and no taxable split.
        For Each id In SelectRows(SelectCriteria)

            If SeparateCredits Then
                ' Positive quantity is a sale; zero or negative goes to the credits. Example:
                ' VendorPrice 300 with QtyOrdered -1 adds -300 to OrderCredits.
                If id.QtyOrdered > 0 Then

                    'subtotals
                    SubTotal += (id.VendorPrice * id.QtyOrdered)
                    'tax totals
                    Taxes += (id.TaxAmount + id.TaxAmount2 + id.TaxAmount3 + id.TaxAmount4)
                Else

                    ' Credits accumulate as negative amounts because the quantity is negative.
                    OrderCredits += (id.VendorPrice * id.QtyOrdered)
                    TaxCredits += (id.TaxAmount + id.TaxAmount2 + id.TaxAmount3 + id.TaxAmount4)
                End If
            Else
                'tax totals
                Taxes += (id.TaxAmount + id.TaxAmount2 + id.TaxAmount3 + id.TaxAmount4)

                'subtotals
                SubTotal += (id.VendorPrice * id.QtyOrdered)
            End If
            'counts
            ItemCount += id.QtyOrdered
        Next

        'calc totals
        Total = SubTotal + Taxes

    End Function

    Public Sub New()
        MyBase.New()
        ' The dataset is created before the auto-increment setup below because that loop walks its
        ' first table's columns.
        _ds = New dsInventoryDetails
        _table = _ds.InventoryDetails

        Dim dc As DataColumn
        ' Sets the first auto-increment column of the dataset's first table to count -1, -2, -3
        ' and so on, so rows created in memory get negative keys instead of counting upward. Exit
        ' For means at most one column is changed.
        For Each dc In _ds.Tables(0).Columns
            If dc.AutoIncrement Then
                dc.AutoIncrementSeed = -1
                dc.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Gives the base collection the same dataset and table, so its members and this class see
        ' the same rows.
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewInventoryDetail() As InventoryDetail
        ' The new detail is bound to this list's dataset and to this list.
        Return New InventoryDetail(_ds, Me)
    End Function

    ''' <summary>
    ''' Builds a receipt line from a purchase-order line: product identity, order code, purchase
    ''' naming and units are copied. Quantities, prices and amounts are not copied and must be set
    ''' by the caller.
    ''' </summary>
    Public Function NewPOReceiptDetail(ByRef PODetail As InventoryDetail) As InventoryDetail
        Dim d As InventoryDetail

        d = New InventoryDetail(_ds, Me)
        d.Type = InventoryDetail.InventoryDetailType.InventoryReceipt
        d.DateOrdered = PODetail.DateOrdered
        ' The receipt date is the local time at the moment the line is built, not a date taken
        ' from the order.
        d.DateReceived = Now
        d.LineMessage = ""
        d.ProductID = PODetail.ProductID
        d.ProductOrderCode = PODetail.ProductOrderCode
        d.PurchaseName = PODetail.PurchaseName
        d.PurchaseUnit = PODetail.PurchaseUnit
        d.SalePiecesPerUnit = PODetail.SalePiecesPerUnit
        d.SKU = PODetail.SKU
        d.VendorProductID = PODetail.VendorProductID

        Return d
    End Function

    Public Enum SumEnum
        QtyOrdered
        ReceiptQtyOrdered
        ReceiptSubtotalAmount
        ReceiptTaxAmount
        ReceiptTotalAmount
        QtyReceived     'for counts
    End Enum

    ''' <summary>
    ''' Adds the chosen field over the items this list enumerates, so an active filter limits the
    ''' sum. The function name serves as the accumulator and starts at 0. Under VB's default checked
    ''' arithmetic, a sum outside the Integer range raises an OverflowException.
    ''' </summary>
    Public Function Sum(ByVal Type As SumEnum) As Integer
        Dim d As InventoryDetail

        For Each d In Me
            Select Case Type
                Case SumEnum.QtyOrdered
                    Sum += d.QtyOrdered
                Case SumEnum.ReceiptQtyOrdered
                    Sum += d.ReceiptQtyOrdered
                Case SumEnum.ReceiptSubtotalAmount
                    Sum += d.ReceiptSubtotalAmount
                Case SumEnum.ReceiptTaxAmount
                    Sum += d.ReceiptTaxAmount
                Case SumEnum.ReceiptTotalAmount
                    Sum += d.ReceiptTotalAmount
                Case SumEnum.QtyReceived
                    Sum += d.QtyReceived
            End Select
        Next
    End Function


    Public Enum FindEnum
        ByID
        ByOrderCode
        ByProductID
        ByVendorProductID
        ByVendorProductSKU
        ByInventoryDetailID
    End Enum

    ''' <summary>
    ''' Searches only rows already loaded in _table, not the database. Numeric keys are joined into
    ''' the filter unquoted, while the SKU is wrapped in single quotes. ByID and ByInventoryDetailID
    ''' build the same filter.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As InventoryDetail
        Dim idrs() As dsInventoryDetails.InventoryDetailsRow

        Select Case Type
            Case FindEnum.ByOrderCode
                idrs = _table.Select("ProductOrderCode = " & Value.ToString)
            Case FindEnum.ByProductID
                idrs = _table.Select("ProductID = " & Value.ToString)
            Case FindEnum.ByVendorProductID
                idrs = _table.Select("VendorProductID = " & Value.ToString)
            Case FindEnum.ByID
                idrs = _table.Select("InventoryDetailID = " & Value.ToString)
            Case FindEnum.ByVendorProductSKU
                idrs = _table.Select("SKU = '" & Value.ToString & "'")
            Case FindEnum.ByInventoryDetailID
                idrs = _table.Select("InventoryDetailID = " & Value.ToString)
        End Select

        ' GetUpperBound(0) is the last index of the result: 0 means exactly one row, -1 means an
        ' empty array, and 1 or more means duplicates, which raise an exception rather than
        ' returning an arbitrary match.
        If idrs.GetUpperBound(0) > 0 Then
            'error on multiple rows found
            Throw New Exception("Multiple details found with the same identifier.")
        ElseIf idrs.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            ' Wraps the found row in a new InventoryDetail tied to this list; no copy of the row's
            ' data is made here.
            Return New InventoryDetail(idrs(0), Me)
        End If
    End Function


    ''' <summary>
    ''' All is 0 and ByID is 2, so 1 is unused. The members after ByID count up by one to 20 for
    ''' ResidentSaleDetailsByTransactionIDListNoVoids, and ByTransactionIDProductID restarts at 500.
    ''' Inserting a member between existing ones renumbers everything after it.
    ''' </summary>
    Public Enum DBFindEnum
        All
        ByID = 2
        ByTransactionID
        ByType
        ByCustomerEntityID
        ProductNearestBeforeDate
        ProductNearestAfterDate
        InventorySaleDetailsByTransactionID
        ResidentSaleDetailsByTransactionID
        InventorySaleDetailsByTransactionIDInList
        InventorySaleDetailsByCustomerSiteIDInList
        ResidentSaleDetailsByTransactionIDList
        ResidentSaleDetailsByCustomerEntityIDInList
        ResidentSaledetailsByResidentIDandInvoiceID
        ByCustomerEntityIDNotVoided
        ResidentSaleDetailsByCustomerEntityIDInListNotVoided
        ByCreditReference
        ByTypeNoVoids
        InventorySaleDetailsByTransactionIDListNoVoids
        ResidentSaleDetailsByTransactionIDListNoVoids

        ''' <summary>
        ''' The 500 block, together with ProductNearestBeforeDate, ProductNearestAfterDate,
        ''' ResidentSaledetailsByResidentIDandInvoiceID and ByCreditReference, is handled in the
        ''' multi-value DBFind or DBFindV2; the remaining members go to the single-value DBFind.
        ''' </summary>
        ByTransactionIDProductID = 500
        ByTypeAndProductID
        ByTypeAndTransactionAddTypeNoVoids
        ByClosureParentProductPrice
        FindByCreditTransactionIDs
    End Enum

    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value1 As Object, _
                            ByVal Value2 As Object) As Object

        ' Forwards with no third value; only ResidentSaledetailsByResidentIDandInvoiceID uses
        ' Value3.
        DBFind(ClearRecords, Type, Value1, Value2, Nothing)
    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value1 As Object, _
                            ByVal Value2 As Object, _
                            ByVal Value3 As Object) As Object

        ' Criteria are added to GlobalSettings.Database and the select runs there; the adapter
        ' decides the InventoryDetails table shape being filled into _ds.
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        ' Clearing here empties the in-memory list; ClearRecords is also passed to DBSelectQuery
        ' in each branch.
        If ClearRecords Then Clear()

        ' Resets the row cursor inherited from the base collection so iteration starts again after
        ' a new load.
        _iCurrentRow = 0

        'always request the productordercode in the correct order
        db.AddSelectParameter("ProductOrderCode", 0, , SearchParameter.OrderCriteriaEnum.Ascending)
        Select Case Type
            Case DBFindEnum.ProductNearestBeforeDate '(value1 = productID, value2 = date)
                ' Loads the rows for product Value1 with a non-zero ResidentPrice on the latest
                ' DateOrdered at or before Value2. CLng forces the ID to be numeric, and single
                ' quotes in the date text are doubled. Several rows sharing that latest date are
                ' all loaded.
                db.AddSelectParameter(" ProductID = " & CLng(Value1) & " AND ResidentPrice <> 0 and DateOrdered IN (SELECT MAX(DateOrdered) FROM InventoryDetails WHERE ProductID = " & CLng(Value1) & " AND ResidentPrice <> 0 AND DateOrdered <= '" & Replace(CStr(Value2), "'", "''") & "')", 0, SearchParameter.ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ProductNearestAfterDate '(value1 = productID, value2 = date)
                ' Mirror of the case above: the earliest DateOrdered at or after Value2 for
                ' product Value1, again skipping zero resident prices.
                db.AddSelectParameter(" ProductID = " & CLng(Value1) & " AND ResidentPrice <> 0 and DateOrdered IN (SELECT MIN(DateOrdered) FROM InventoryDetails WHERE ProductID = " & CLng(Value1) & " AND ResidentPrice <> 0 AND DateOrdered >= '" & Replace(CStr(Value2), "'", "''") & "')", 0, SearchParameter.ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByTransactionIDProductID
                ' Value1 is the transaction and Value2 the product; both must match.
                db.AddSelectParameter("TransactionID", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ProductID", Value2, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByTypeAndProductID
                ' The ProductID column is qualified with its table name here; Value1 is the detail
                ' type and Value2 the product.
                db.AddSelectParameter("Type", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InventoryDetails.ProductID", Value2, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ResidentSaledetailsByResidentIDandInvoiceID
                ' Resident-order lines joined to their customer entity and transaction: Value1
                ' matches the transaction's InvoiceID, Value2 the entity's SSNString and Value3
                ' the line's ProductOrderCode.
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.ResidentOrder, SearchParameter.ParamTestEnum.Equal)
                db.AddJoinParameter("InventoryDetails.CustomerEntityID", "CustomerEntities.CustomerEntityID")
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.InvoiceID", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("CustomerEntities.SSNString", Value2, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ProductOrderCode", Value3, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByCreditReference
                ' Value1 matches the CreditReference text and Value2 the CustomerSiteID.
                db.AddSelectParameter("CreditReference", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("CustomerSiteID", Value2, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            ' The credit lines at the customer site Value2 that credit the invoice Value1 (their
            ' CreditReference names it), by product and price.
            Case DBFindEnum.ByClosureParentProductPrice
                ' CStr turns the reference into text before it is compared. The two NoTest entries
                ' that follow filter nothing and add ProductID and ResidentPrice as ascending sort
                ' columns.
                db.AddSelectParameter("CreditReference", CStr(Value1), SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("CustomerSiteID", Value2, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ProductID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("ResidentPrice", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case Else
                ' Other types go to the single-value DBFind with Value1 only; Value2 and Value3
                ' are ignored, and a type with no case there loads nothing.
                DBFind(ClearRecords, Type, Value1)
        End Select


    End Function

    ''' <summary>
    ''' Finds inventory detailed based on the given variables.
    ''' </summary>
    ''' <param name="ClearRecords"></param>
    ''' <param name="Type"></param>
    ''' <param name="Value1">First value.</param>
    ''' <param name="Value2">Second value.</param>
    ''' <remarks></remarks>
    Public Function DBFindV2(ByVal ClearRecords As Boolean, _
                        ByVal Type As DBFindEnum, _
                        ByVal Value1 As Integer, _
                        ByVal Value2 As Date, _
                        ByVal Value3 As Date, _
                        ByVal Value4 As String) As Object


        ' Same setup as DBFind, but the values are typed: an Integer detail type, two dates and a
        ' string list.
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        If ClearRecords Then Clear()

        ' Resets the inherited row cursor, as DBFind does.
        _iCurrentRow = 0

        'always request the productordercode in the correct order
        db.AddSelectParameter("ProductOrderCode", 0, , SearchParameter.OrderCriteriaEnum.Ascending)
        Select Case Type
            Case DBFindEnum.ByTypeAndTransactionAddTypeNoVoids
                ' Lines of type Value1 whose TransactionID is the parent of a transaction with an
                ' AddType in the Value4 list and not voided. DateReceived must fall between Value2
                ' and Value3, both ends included.
                db.AddSelectParameter("InventoryDetails.Type", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.ParentTransactionID")
                db.AddSelectParameter("InventoryDetails.DateReceived", Value2, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter("InventoryDetails.DateReceived", Value3, SearchParameter.ParamTestEnum.LessThanOrEqual)
                ' Value4 is a list string for InList, in the form BuildIDList produces, e.g.
                ' "(-1,5,9)".
                db.AddSelectParameter("Transactions.AddType", Value4, SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Transactions.IsVoided", "0", SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da, 0, True)
            Case Else
                ' Other types fall back to the single-value DBFind using the Integer Value1 alone.
                DBFind(ClearRecords, Type, Value1)
        End Select


    End Function

    ''' <summary>
    ''' Counts the detail rows for the given product and transaction ID lists and chooses a Divider
    ''' from the count. It returns True when the count is under 150000. The lists are InList strings
    ''' like those from BuildIDList.
    ''' </summary>
    Public Function CountLessThanLimit(ByVal ProductIDsList As String, ByVal TransactionIDs As String, _
                                       ByRef Divider As Double) As Boolean
        Dim DB As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        ' Uses the same criteria builder as FindInventoryDetailsForProductsTransactions, so the
        ' count matches the rows that method would load.
        BuildInventoryDetailsForCustomersQuery(DB, da, ProductIDsList, TransactionIDs)
        Dim Count As Integer = DB.DBCountQuery(da, "InventoryDetailID")

        ' Leaves this list empty after counting.
        Me.Clear()
        'options for divider change: 7,6,5,4,3,2,1.5,1,0.9,0.75,0.6,0.5

        If Count > 1000000 Then
            ' Examples: 1200000 gives 7, and 600000 gives 4 because the 750000 test fails and
            ' 500000 passes. A count of 160000 gives 1.25 and the method returns False. Between
            ' 75000 and 150000, both included, no branch runs, so Divider keeps the caller's
            ' value. For example, 100000 leaves it unchanged and returns True.
            Divider = 7
        ElseIf Count > 750000 Then
            Divider = 6
        ElseIf Count > 500000 Then
            Divider = 4
        ElseIf Count > 300000 Then
            Divider = 2
        ElseIf Count > 200000 Then
            Divider = 1.5
        ElseIf Count > 150000 Then
            Divider = 1.25
        ElseIf Count < 75000 Then
            ' Below 75000 the divider is set to 0.9.
            Divider = 0.9
        End If

        ' Debug.WriteLine is compiled only into debug builds, so release builds print nothing
        ' here.
        Debug.WriteLine("Details for products: " & Count & " next divider: " & Divider)

        ' Exactly 150000 returns False: no branch above changes Divider, and 150000 is not less
        ' than 150000.
        Return Count < 150000
    End Function

    ''' <summary>
    ''' Adds three criteria to DB: ascending ProductOrderCode order, ProductID in ProductIDsList and
    ''' TransactionID in TransactionIDs. It runs no query, so the caller must count or select on the
    ''' same Database afterwards.
    ''' </summary>
    Public Sub BuildInventoryDetailsForCustomersQuery(ByRef DB As Database, ByRef da As IDbDataAdapter, ByVal ProductIDsList As String, ByVal TransactionIDs As String)
        DB.AddSelectParameter("ProductOrderCode", 0, , SearchParameter.OrderCriteriaEnum.Ascending)
        DB.AddSelectParameter("ProductID", ProductIDsList, SearchParameter.ParamTestEnum.InList)
        DB.AddSelectParameter("TransactionID", TransactionIDs, SearchParameter.ParamTestEnum.InList)
    End Sub

    Public Sub FindInventoryDetailsForProductsTransactions(ByVal ProductIDsList As String, ByVal TransactionIDs As String)

        Dim DB As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        ' Empties the list before loading, and DBSelectQuery below is also told to clear, so only
        ' this query's rows remain.
        Clear()
        BuildInventoryDetailsForCustomersQuery(DB, da, ProductIDsList, TransactionIDs)


        ' The NoTest entry on InventoryDetailID adds no condition, so the rows come from the
        ' product and transaction lists built above.
        DB.DBSelectQuery(True, _ds, da, "InventoryDetails.InventoryDetailID", 0, _
                       SearchParameter.ParamTestEnum.NoTest)
    End Sub

    ''' <summary>
    ''' Limits the search to posted, non-voided transactions whose primary entity is EntityID and
    ''' whose DatePosted lies between StartDate and EndDate, both ends included. The single-value
    ''' DBFind then adds its type criteria and runs the query.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value As Object, _
                            ByVal EntityID As Integer, _
                            ByVal StartDate As DateTime, _
                            ByVal EndDate As DateTime) As Object

        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        ' These joins and filters must be added before DBFind calls DBSelectQuery, because the
        ' select is what uses the criteria collected on the Database.
        db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
        db.AddJoinParameter("Transactions.PrimaryEntityID", "Entities.EntityID")
        db.AddSelectParameter("Transactions.DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("Transactions.DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("Entities.EntityID", EntityID, SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("Transactions.IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("Transactions.IsPosted", 1, SearchParameter.ParamTestEnum.Equal)

        ' Types with no case in the single-value DBFind run no query, so these criteria reach no
        ' select in this call.
        Me.DBFind(ClearRecords, Type, Value)

    End Function

    ''' <summary>
    ''' Same posted, non-voided and DatePosted limits as the entity overload. Transactions whose
    ''' type is like the customer-invoice type are excluded, and no entity filter is applied.
    ''' </summary>
    Public Function DBFindWithDatesNoInvoices(ByVal ClearRecords As Boolean, _
                        ByVal Type As DBFindEnum, _
                        ByVal Value1 As Object, _
                        ByVal Value2 As Object, _
                        ByVal StartDate As DateTime, _
                        ByVal EndDate As DateTime) As Object


        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
        db.AddSelectParameter("Transactions.DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("Transactions.DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("Transactions.IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("Transactions.IsPosted", 1, SearchParameter.ParamTestEnum.Equal)
        ' NotLikeString compares the transaction type as a string pattern against the
        ' CustomerInvoice value.
        db.AddSelectParameter("Transactions.TransactionType", Transaction.TransactionType.CustomerInvoice, SearchParameter.ParamTestEnum.NotLikeString)

        ' Goes through the four-value DBFind, so Value2 matters only for types handled in the
        ' multi-value overload; other types reach the single-value DBFind with Value1.
        Me.DBFind(ClearRecords, Type, Value1, Value2)

    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value As Object) As Object

        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.InventoryDetails.DataAdapter

        ' Clear happens before the query; DBSelectQuery also gets ClearRecords, so a False value
        ' appends to the rows already loaded.
        If ClearRecords Then Clear()

        _iCurrentRow = 0

        'always request the productordercode in the correct order
        db.AddSelectParameter("ProductOrderCode", 0, , SearchParameter.OrderCriteriaEnum.Ascending)

        ' A type with no case here (for example ProductNearestBeforeDate) runs no query: the list
        ' is only cleared when asked and the order criterion is added.
        Select Case Type
            Case DBFindEnum.All
                ' NoTest on the key adds no condition, so every row matching criteria added
                ' earlier by a wrapper overload is loaded.
                db.DBSelectQuery(ClearRecords, _ds, da, "InventoryDetails.InventoryDetailID", 0, _
                       SearchParameter.ParamTestEnum.NoTest)
            Case DBFindEnum.ByID
                db.DBSelectQuery(ClearRecords, _ds, da, "InventoryDetailID", Value, _
                       SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByTransactionID
                db.DBSelectQuery(ClearRecords, _ds, da, "TransactionID", Value, _
                       SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByType
                db.DBSelectQuery(ClearRecords, _ds, da, "Type", Value, _
                       SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByCustomerEntityID
                db.DBSelectQuery(ClearRecords, _ds, da, "CustomerEntityID", Value, _
                       SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByCustomerEntityIDNotVoided
                ' Joins each line to its transaction so the voided flag on the transaction, not on
                ' the line, decides what is excluded.
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.IsVoided", False, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da, "InventoryDetails.CustomerEntityID", Value, _
                    SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.InventorySaleDetailsByTransactionID
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.InventorySale, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionID", Value, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ResidentSaleDetailsByTransactionID
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.ResidentOrder, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionID", Value, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ResidentSaleDetailsByCustomerEntityIDInList
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.ResidentOrder, SearchParameter.ParamTestEnum.Equal)
                ' Value is a list string such as "(-1,12,15)" for InList.
                db.AddSelectParameter("CustomerEntityID", Value, SearchParameter.ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ResidentSaleDetailsByCustomerEntityIDInListNotVoided
                db.AddSelectParameter("InventoryDetails.Type", InventoryDetail.InventoryDetailType.ResidentOrder, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InventoryDetails.CustomerEntityID", Value, SearchParameter.ParamTestEnum.InList)
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.IsVoided", False, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ResidentSaleDetailsByTransactionIDList
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.ResidentOrder, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionID", Value, SearchParameter.ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.InventorySaleDetailsByTransactionIDListNoVoids
                ' Sale lines from the transaction list Value whose transactions are not voided;
                ' the columns are table-qualified because of the join.
                db.AddSelectParameter("InventoryDetails.Type", InventoryDetail.InventoryDetailType.InventorySale, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InventoryDetails.TransactionID", Value, SearchParameter.ParamTestEnum.InList)
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ResidentSaleDetailsByTransactionIDListNoVoids
                db.AddSelectParameter("InventoryDetails.Type", InventoryDetail.InventoryDetailType.ResidentOrder, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InventoryDetails.TransactionID", Value, SearchParameter.ParamTestEnum.InList)
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.InventorySaleDetailsByTransactionIDInList
                ' Sale lines of the transactions in list Value, with no voided-transaction check.
                db.AddSelectParameter("InventoryDetails.TransactionID", Value, SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.InventorySale, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.InventorySaleDetailsByCustomerSiteIDInList
                ' Sale lines for the customer sites in list Value.
                db.AddSelectParameter("CustomerSiteID", Value, SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Type", InventoryDetail.InventoryDetailType.InventorySale, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByTypeNoVoids
                ' Value is the detail type; lines of voided transactions are dropped through the
                ' join.
                db.AddSelectParameter("InventoryDetails.Type", Value, SearchParameter.ParamTestEnum.Equal)
                db.AddJoinParameter("InventoryDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            ' The credited lines (those carrying a CreditReference) of the transactions in the ID list Value.
            Case DBFindEnum.FindByCreditTransactionIDs
                db.AddSelectParameter("TransactionID", Value, SearchParameter.ParamTestEnum.InList)
                ' The NotEqual test on an empty string drops lines whose CreditReference is empty.
                db.AddSelectParameter("CreditReference", "", SearchParameter.ParamTestEnum.NotEqual)
                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal type As DBFindEnum, _
                            ByVal Value As Object, _
                            ByVal StartDate As DateTime, _
                            ByVal EndDate As DateTime) As Object

        Dim db As Database = GlobalSettings.Database

        ' Restricts DateReceived to StartDate through EndDate, both ends included, before the
        ' single-value DBFind adds its criteria and runs the query.
        db.AddSelectParameter("DateReceived", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("DateReceived", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)

        Me.DBFind(ClearRecords, type, Value)

    End Function

    ''' <summary>
    ''' Returns the detail row when given the search criteria.
    ''' </summary>
    ''' <param name="SelectCriteria">The criteria for selecting a row.</param>
    ''' <returns>The detail row.</returns>
    ''' <remarks></remarks>
    Public Function SelectRows(ByVal SelectCriteria As String) As dsInventoryDetails.InventoryDetailsRow()
        ' Uses DataTable.Select with DataColumn expression syntax over rows already in _table;
        ' with the default row state, rows marked Deleted are left out.
        Return _table.Select(SelectCriteria)
    End Function

    ''' <summary>
    ''' Posts a kit build or inventory count.  Resets quantity on hand to the specified level.
    ''' </summary>
    ''' <remarks>This method MUST be called on the top InventoryDetailList and from the top Transaction.  
    ''' This includes Product List, Quantity On Hand, etc.</remarks>
    Public Function InventoryAdjustment(ByVal Type As libLockdown.Transaction.InventoryAdjustType, _
                                        ByVal Database As Database, ByVal MainTransaction As Transaction, _
                                        ByVal InventoryLocation As FinancialEntity, _
                                        ByVal ReferenceNumber As Integer, ByVal Comment As String, _
                                        ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, _
                                        ByVal GUIDReference As String, _
                                        ByVal ReissueNumber As Int64, _
                                        ByVal OrigTransactionID As Int64) As Int64

        ' Forwards with reason code UNKNOWN.
        Return InventoryAdjustment(Type, Database, MainTransaction, InventoryLocation, ReferenceNumber, Comment, DateWritten, _
                                    DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, Transaction.InventoryAdjustReasonCodeEnum.UNKNOWN)

    End Function

    Public Function InventoryAdjustment(ByVal Type As libLockdown.Transaction.InventoryAdjustType, _
                                        ByVal Database As Database, ByVal MainTransaction As Transaction, _
                                        ByVal InventoryLocation As FinancialEntity, _
                                        ByVal ReferenceNumber As Integer, ByVal Comment As String, _
                                        ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, _
                                        ByVal GUIDReference As String, _
                                        ByVal ReissueNumber As Long, _
                                        ByVal OrigTransactionID As Long, _
                                        ByVal ReasonCode As Transaction.InventoryAdjustReasonCodeEnum) As Long

        ' Every product is loaded once (below) so the loop can look products up in memory; the
        ' same list is passed to ProcessInventoryAdjustmentDetail.
        Dim pl As New ProductList

        ' Both checks run before any database work: an empty list throws, and a user without the
        ' InventoryAdjustments flag gets a SecurityException.
        If Me.Count <= 0 Then
            Throw New Exception("No inventory adjustments to make.")
        ElseIf Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.InventoryAdjustments) Then
            Throw New System.Security.SecurityException
        End If

        Dim ProductQtys As Hashtable

        pl.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)


        Dim p As Product
        Dim idtl As InventoryDetail
        Dim QtyTotal As Integer
        Dim CostUpdates As New Hashtable

        'DONE need to handle credits gotten from filtering - CAP instead of subtract?
        ProductQtys = New Hashtable
        ' ProductQtys holds the running quantity change and ProductTotals the running value change
        ' per product for lines already handled in this batch, so later lines for the same product
        ' see the earlier ones. A missing key reads as Nothing, which counts as 0 in the sums.
        Dim ProductTotals As Hashtable = New Hashtable
        For Each idtl In Me
            ' QtyTotal is the on-hand quantity at DatePosted, plus this line's QtyReceived, plus
            ' earlier lines' changes for the same product in this batch.
            p = pl.Find(ProductList.FindEnum.ByProductID, idtl.ProductID)
            'find the qty on hand of the inventory pulled off the shelf
            QtyTotal = p.GetQtyOnHand(Nothing, InventoryLocation, DatePosted) + idtl.QtyReceived + ProductQtys(idtl.ProductID)
            'track the total change in qty for each product
            If ProductQtys.ContainsKey(idtl.ProductID) Then
                ProductQtys(idtl.ProductID) = ProductQtys(idtl.ProductID) + idtl.QtyReceived
            Else
                ProductQtys.Add(idtl.ProductID, idtl.QtyReceived)
            End If
            'check for minus qty
            If idtl.QtyReceived < 0 Then
                'total must be negative
                If QtyTotal < 0 Then
                    ' Example: product on hand 10, a first line +5 records 5, and a second line
                    ' -20 gives 10 - 20 + 5 = -5. The batch stops before any transaction is
                    ' started. Positive lines are never checked here.
                    Throw New ArgumentException("Inventory Adjustment exceeds quantity on hand for item " & p.OrderCode & " " & p.ShortDescription)
                End If
            End If

            'DONE What values should be storing in courts for average cost?
            If Type = Transaction.InventoryAdjustType.InventoryCount Then

                'DONE need to handle costs properly.
                If QtyTotal = 0 Then
                    'no qty on hand so there is no average cost.  just zero costs
                    If idtl.QtyReceived < 0 Then
                        ' A line that brings the quantity to zero removes the remaining value: for
                        ' a value of 300 with no earlier change, QtyReceived -10 sets -300. The
                        ' value change is not recorded in ProductTotals on this branch.
                        idtl.UnitRcvTotalAmount = (-1 * (p.GetInventoryValue(Nothing, InventoryLocation, DatePosted) + ProductTotals(idtl.ProductID)))
                    Else
                        ' The QtyTotal is zero after a positive line, so the stock was negative
                        ' before it; the line takes the inventory value plus earlier changes,
                        ' positive.
                        idtl.UnitRcvTotalAmount = p.GetInventoryValue(Nothing, InventoryLocation, DatePosted) + ProductTotals(idtl.ProductID)
                    End If
                Else
                    ' Average cost times quantity, converted with Convert.ToInt32, which rounds
                    ' halves to the even neighbour. Example: 12.5 times -3 is -37.5, which becomes
                    ' -38.
                    Dim val As Integer = System.Convert.ToInt32(p.GetAverageCost(Nothing, InventoryLocation, DatePosted) * idtl.QtyReceived)
                    ' Caps a removal at the value on hand. Example: value 100 and val -150 give
                    ' -100, so the value change never pushes the remaining value below zero.
                    If val < 0 And (p.GetInventoryValue(Nothing, InventoryLocation, DatePosted) + ProductTotals(idtl.ProductID)) + val < 0 Then
                        'the add would cap the return value for inventory in the post if we let it go (return makes it negative).
                        'so we adjust the cost to match what's on hand.
                        idtl.UnitRcvTotalAmount = -(p.GetInventoryValue(Nothing, InventoryLocation, DatePosted) + ProductTotals(idtl.ProductID))
                    Else
                        idtl.UnitRcvTotalAmount = val
                    End If
                    'record the change in value
                    If ProductTotals.ContainsKey(idtl.ProductID) Then
                        ' Adds this line's value change so later lines for the same product start
                        ' from the adjusted value.
                        ProductTotals(idtl.ProductID) = ProductTotals(idtl.ProductID) + idtl.UnitRcvTotalAmount
                    Else
                        ProductTotals.Add(idtl.ProductID, idtl.UnitRcvTotalAmount)
                    End If
                End If

            ElseIf Type = Transaction.InventoryAdjustType.InventoryReceipt Then
                ' Receipts look up the per-location product record to store a new last cost, not
                ' to change the line's amount.
                Dim ipl As New InventoryProductList
                Dim ip As InventoryProduct

                'DONE check if we should use average cost from inventory instead of doing it here.
                'find the cost from the vendor
                ipl.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, InventoryLocation.EntityID, p.ProductID)
                ' A product with no record at this location stops the whole batch before any
                ' database transaction begins.
                If ipl.Count = 0 Then
                    Throw New Exception("Could not find inventory specific information for product " & p.OrderCode & " " & p.ShortDescription)
                Else
                    ip = ipl(0)

                    ' Cost per piece: total received amount over quantity times pieces per unit.
                    ' Example: 1200 / (10 * 12) = 10. The division uses "/", so the result is
                    ' floating point.
                    ip.LastCost = (idtl.UnitRcvTotalAmount / (idtl.QtyReceived * idtl.SalePiecesPerUnit))
                    ' Keyed by product, so a later line for the same product replaces the earlier
                    ' record, and each product is updated at most once below.
                    CostUpdates(p.ProductID) = ip
                End If
            End If

        Next

        Dim SubTotal As Long
        Dim Taxes As Long
        Dim Total As Long
        Dim ItemCount As Long

        Try

            ' Cost updates, the new transaction, the line posts and the backorder fill all run
            ' inside this database transaction and are committed or rolled back together.
            Database.JoinTransaction()
            ' Last-cost updates are written before the adjustment transaction is created.
            For Each costItem As InventoryProduct In CostUpdates.Values
                costItem.DBUpdate()
            Next
            'total rows being sent to adjust inventory
            GetResidentTotals("", SubTotal, Taxes, Total, ItemCount, True)

            ' Just before this, GetResidentTotals over every row in _table (empty criteria) sets
            ' Total to the sum of ResidentPrice times QtyOrdered plus tax amounts, which becomes
            ' the transaction's write and clear amounts.
            Dim Trans As Transaction
            Trans = New Transaction
            Trans.PrimaryEntityID = 0
            Trans.Type = Transaction.TransactionType.InventoryAdjust

            ' The post convertion process will determine the primaryentity for inventory adjustments.

            Trans.WriteAmount = Total
            Trans.ClrAmount = Total
            Trans.CommentOrig = Comment
            Trans.IsPosted = True

            Trans.ReissueNumber = ReissueNumber
            Trans.OrigTransactionID = OrigTransactionID

            Trans.Reference = ReferenceNumber
            ' The adjust type is stored as the transaction's AddType, the column DBFindV2 filters
            ' on for ByTypeAndTransactionAddTypeNoVoids.
            Trans.AddType = Type
            Trans.InventoryID = InventoryLocation.InventoryID
            Trans.DateWritten = DateWritten
            Trans.DatePosted = DatePosted
            ' An empty GUIDReference leaves the transaction's own value in place.
            If GUIDReference.Length > 0 Then
                Trans.GUIDReference = GUIDReference
            End If

            ' With no MainTransaction the new transaction has no parent link.
            If Not MainTransaction Is Nothing Then
                Trans.ParentTransactionID = MainTransaction.TransactionID
            End If

            ' The transaction is inserted and posted before the lines are processed, because
            ' ProcessInventoryAdjustmentDetail copies its TransactionID and dates onto each line.
            Trans.DBNew()
            Trans.Post(True)

            'set types and post to InventorySaleDetails
            Dim details As New InventoryDetailList

            For Each idtl In Me

                ' Maps the adjust type to a line type that ProcessInventoryAdjustmentDetail
                ' accepts; any other line type would make it throw.
                Select Case Type
                    Case Transaction.InventoryAdjustType.InventoryCount
                        idtl.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentCount
                    Case Transaction.InventoryAdjustType.InventoryKitBuild
                        idtl.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentKitBuild
                    Case Transaction.InventoryAdjustType.InventoryReceipt
                        idtl.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentReceipt
                    Case Transaction.InventoryAdjustType.VendorReturn
                        idtl.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmenVendorReturn

                    ' Other adjust types are recorded as count lines.
                    Case Else
                        'DONE Assume count. Other types invalid
                        idtl.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentCount
                End Select

                'need to update qty on hand on the highest transaction...

                ProcessInventoryAdjustmentDetail(Trans, InventoryLocation, idtl, pl, ReasonCode)
            Next

            ' Stores the reference of the new transaction as the last adjustment number in the
            ' user options.
            GlobalSettings.UserOptions.InvAdjustNumberLast = Trans.Reference

            ' Runs inside the database transaction, so a failure here also undoes the adjustment.
            Trans.AttemptBackorderFill(Trans, "Auto backorder fill on inventory adjustment.", DateWritten, DatePosted)

            Database.CommitTransaction()

            ' The caller gets the ID of the new adjustment transaction, not of MainTransaction.
            Return Trans.TransactionID
        Catch ex As Exception
            ' Undoes every database change made since JoinTransaction; the in-memory changes made
            ' to the details before the failure are not undone here.
            Database.RollbackTransaction()
            InventoryAdjustment = False 'Transaction not completed
            ' Rethrows the innermost exception of the chain, so callers see the root error rather
            ' than any wrapper around it.
            Throw ex.GetBaseException
        End Try

    End Function

    Public Function ProcessInventoryAdjustmentDetail(ByVal MainTransaction As Transaction, _
                                        ByVal Inventory As FinancialEntity, _
                                        ByVal InvDetail As InventoryDetail, _
                                        ByVal Products As ProductList)

        ' Forwards with reason code UNKNOWN.
        Return ProcessInventoryAdjustmentDetail(MainTransaction, Inventory, InvDetail, Products, Transaction.InventoryAdjustReasonCodeEnum.UNKNOWN)

    End Function

    ''' <summary>
    ''' DONE need to handle adjustments for multiple warehouses.
    ''' </summary>
    ''' <param name="MainTransaction"></param>
    ''' <param name="Inventory"></param>
    ''' <param name="InvDetail"></param>
    ''' <param name="Products"></param>
    ''' <param name="ReasonCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessInventoryAdjustmentDetail(ByVal MainTransaction As Transaction, _
                                            ByVal Inventory As FinancialEntity, _
                                            ByVal InvDetail As InventoryDetail, _
                                            ByVal Products As ProductList, _
                                            ByVal ReasonCode As Transaction.InventoryAdjustReasonCodeEnum)

        ' Only the four adjustment line types are accepted; InventoryAdjustment sets one of them
        ' on each line before calling here.
        If Not (InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentCount) And _
            Not (InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentKitBuild) And Not (InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentReceipt) _
            And Not (InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmenVendorReturn) Then
            Throw New ArgumentException("ProcessInventoryAdjustmentDetail bad detail type. Type: " & CStr(InvDetail.Type))
        End If

        '**update recieved qty in prod inventory
        Dim p As Product = Products.Find(ProductList.FindEnum.ByProductID, InvDetail.ProductID)
        ' Loads the product's accounts for this inventory entity before the quantity and value
        ' queries below.
        p.LoadAccounts(Inventory.EntityID)
        ' Here only the on-hand quantity at the posting date plus this line is used; unlike the
        ' first loop in InventoryAdjustment, no batch running totals are added.
        Dim QtyTotal As Integer = p.GetQtyOnHand(Nothing, Inventory, MainTransaction.DatePosted) + InvDetail.QtyReceived

        'DONE need to handle costs properly.
        If InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentCount Or _
            InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentKitBuild Then
            ' Count and kit-build lines get their amount recalculated here from the product's
            ' state at the posting date, replacing any value set before. Receipt and vendor-return
            ' lines keep the amount they arrive with.
            If QtyTotal = 0 Then
                'no qty on hand so there is no average cost.  just zero costs
                If InvDetail.QtyReceived < 0 Then
                    InvDetail.UnitRcvTotalAmount = (-1 * p.GetInventoryValue(Nothing, Inventory, MainTransaction.DatePosted))
                Else
                    InvDetail.UnitRcvTotalAmount = p.GetInventoryValue(Nothing, Inventory, MainTransaction.DatePosted)
                End If
            Else
                ' Same rounding as in InventoryAdjustment: Convert.ToInt32 rounds halves to the
                ' even neighbour.
                Dim val As Integer = System.Convert.ToInt32(p.GetAverageCost(Nothing, Inventory, MainTransaction.DatePosted) * InvDetail.QtyReceived)
                ' Caps a removal at the inventory value so it cannot drive the value below zero.
                ' Example: value 80 and val -120 give -80.
                If val < 0 And (p.GetInventoryValue(Nothing, Inventory, MainTransaction.DatePosted) + val) < 0 Then
                    'the add would cap the return value for inventory in the post if we let it go (return makes it negative).
                    'so we adjust the cost to match what's on hand.
                    InvDetail.UnitRcvTotalAmount = (0 - p.GetInventoryValue(Nothing, Inventory, MainTransaction.DatePosted))
                Else
                    InvDetail.UnitRcvTotalAmount = val
                End If
            End If
        End If

        '**post value to TotalSales for Inventory
        InvDetail.TransactionID = MainTransaction.TransactionID
        ' The line takes the transaction's posted date as its order date, and its TransactionID
        ' was set just above.
        InvDetail.DateOrdered = MainTransaction.DatePosted
        ' The detail is saved first; InventoryAdjustItem is then called with the same transaction,
        ' inventory and reason code.
        InvDetail.DBUpdate()


        'create an inventory sale and update the SubTotalSales + TotalReceived columns in tblInventorySaleDetails
        MainTransaction.InventoryAdjustItem(MainTransaction, Inventory, InvDetail, "", MainTransaction.DateWritten, MainTransaction.DatePosted, "", ReasonCode)

    End Function

    ''' <summary>
    ''' Explicit values 1 to 5 select which field BuildIDList collects.
    ''' </summary>
    Public Enum IDListTypeEnum
        CustomerEntityID = 1
        TransactionID = 2
        InventoryDetailID = 3
        ProductID = 4
        CreditReference = 5
    End Enum
    ''' <summary>
    ''' Builds an InList string from the items this list enumerates, so an active filter applies.
    ''' Example: transactions 5 and 9 give "(-1,5,9)", and an empty list gives "(-1)". Duplicate IDs
    ''' are kept.
    ''' </summary>
    Function BuildIDList(ByVal Type As IDListTypeEnum) As String
        Dim sb As StringBuilder = New StringBuilder

        'ensure that at least one variable will be present
        sb.Append("(-1")
        For Each d As InventoryDetail In Me
            ' The buffer already holds "(-1", so its length is 3 and a comma is always added
            ' before each value.
            If sb.Length > 1 Then sb.Append(",")
            Select Case Type
                Case IDListTypeEnum.CustomerEntityID
                    sb.Append(d.CustomerEntityID)
                Case IDListTypeEnum.TransactionID
                    sb.Append(d.TransactionID)
                Case IDListTypeEnum.InventoryDetailID
                    sb.Append(d.InventoryDetailID)
                Case IDListTypeEnum.ProductID
                    sb.Append(d.ProductID)
                ' CLng needs numeric text; a CreditReference that is not a number raises
                ' InvalidCastException.
                Case IDListTypeEnum.CreditReference
                    ' The reference holds the ID of the transaction that created the credit.
                    sb.Append(CLng(d.CreditReference))
            End Select

        Next
        sb.Append(")")

        Return sb.ToString
    End Function


#Region "Collection Iterator Methods and Properties"

    ''' <summary>
    ''' Lets the base class reach items through the typed indexer below.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new InventoryDetail around the row, so two reads of the same index give
    ''' different objects sharing one row. When a filter is active, the index counts within
    ''' FilteredRows rather than _table.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As InventoryDetail
        Get
            If Not _bFilterActive Then
                Return New InventoryDetail(_table(index), Me)
            Else
                With FilteredRows
                    Return New InventoryDetail(.Item(index), Me)
                End With
            End If
        End Get
        Set(ByVal Value As InventoryDetail)
            ' Items cannot be replaced by index; setting one always throws.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' GetType Is GetType(InventoryDetail) is an exact type test, so an instance of a derived class
    ''' is rejected. ADO.NET rejects a row that already belongs to a table.
    ''' </summary>
    Public Overloads Overrides Sub Add(ByVal value As InventoryDetail)
        If value.GetType Is GetType(InventoryDetail) Then
            _table.AddInventoryDetailsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>Removes the given record from the collection and also from the database table.</summary>
    ''' <param name="value">The record to remove.</param>
    ''' <remarks></remarks>
    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' A value that is not an InventoryDetail raises InvalidCastException at this cast.
        Remove(CType(value, InventoryDetail))
    End Sub

    ''' <summary>Removes the given record from the collection and also from the database table.</summary>
    ''' <param name="value">The record to remove.</param>
    ''' <remarks></remarks>
    Public Overloads Overrides Function Remove(ByVal value As InventoryDetail) As Boolean
        ' Matches on InventoryDetailID. DataRowCollection.Remove detaches the row instead of
        ' marking it Deleted, and nothing is removed while a filter is active. Returns False when
        ' no row matches.
        Dim mt As dsInventoryDetails.InventoryDetailsRow

        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each mt In _table.Rows
            If mt.InventoryDetailID = value.InventoryDetailID Then
                _table.Rows.Remove(mt)
                ' Returning straight after the removal keeps the For Each from advancing over the
                ' changed Rows collection, which would throw.
                Return True
            End If
        Next
    End Function

    Public Overloads Overrides Function GetEnumerator() As IEnumerator(Of InventoryDetail)
        ' The unlocked enumerator reads the list's current rows and filter on every step, so
        ' changes made during iteration show up in it.
        Return New InventoryDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overloads Overrides Function GetLockedEnumerator() As IEnumerator(Of InventoryDetail)
        ' The locked enumerator takes a snapshot of the matching rows when it is created, so later
        ' adds or removes do not change the sequence.
        Return New InventoryDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function


    ''' <summary>
    ''' Walks a list's items by position, either over a fixed snapshot (locked) or over the parent's
    ''' live table or filtered rows.
    ''' </summary>
    Public Class InventoryDetailsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of InventoryDetail)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext moves to index 0; Reset returns here.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As InventoryDetailList
        Dim _rows As System.Collections.Generic.List(Of DataRow)
        Dim _IsLocked As Boolean

        ''' <summary>
        ''' The enumerator holds only references to managed objects, so Dispose has nothing to
        ''' release.
        ''' </summary>
        Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As dsInventoryDetails.InventoryDetailsDataTable, ByVal ParentList As InventoryDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            MyBase.New()
            If IsLocked Then
                ' The snapshot copies the array from table.Select with the given filter and sort
                ' and the current row state into a List; without IsLocked _rows stays Nothing and
                ' is never read.
                _rows = New System.Collections.Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList

        End Sub

        ''' <summary>
        ''' The non-generic Current returns the typed Current, so both interfaces give the same
        ''' item.
        ''' </summary>
        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As InventoryDetail Implements IEnumerator(Of InventoryDetail).Current
            Get
                ' Each read builds a new InventoryDetail for the row at the cursor; reading before
                ' the first MoveNext uses index -1.
                If _IsLocked Then
                    With _rows
                        Return New InventoryDetail(.Item(_iCurrentRow), _ParentList)
                    End With
                Else
                    ' The filter state is checked on every read, so turning a filter on or off
                    ' during iteration switches which rows are indexed.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Return New InventoryDetail(.Item(_iCurrentRow), _ParentList)
                        End With
                    Else
                        Return New InventoryDetail(_ParentList._table(_iCurrentRow), _ParentList)
                    End If
                End If


            End Get
        End Property

        ''' <summary>
        ''' Advances first and then checks the bound. Locked mode uses the snapshot size, and
        ''' unlocked mode uses the parent's Count at the moment of the call.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            Me._iCurrentRow += 1
            If _IsLocked Then
                If Me._iCurrentRow > Me._rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If Me._iCurrentRow > Me._ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns the item after the cursor without moving it, or Nothing at the end. Before the
        ''' first MoveNext it returns the first item; an empty set gives Nothing, because -1 equals
        ''' Count - 1.
        ''' </summary>
        Public Function Peek() As InventoryDetail
            If _IsLocked Then
                If _iCurrentRow = _rows.Count - 1 Then Return Nothing
                With _rows
                    Return New InventoryDetail(.Item(_iCurrentRow + 1), _ParentList)
                End With
            Else
                If _ParentList.IsFilterActive Then
                    If _iCurrentRow = _ParentList.FilteredRows.Count - 1 Then Return Nothing
                    With _ParentList.FilteredRows
                        Return New InventoryDetail(.Item(_iCurrentRow + 1), _ParentList)
                    End With
                Else
                    ' Without a filter the end test uses the table's full row count.
                    If Me._iCurrentRow = Me._ParentList._table.Rows.Count - 1 Then Return Nothing
                    Return New InventoryDetail(_ParentList._table(_iCurrentRow + 1), _ParentList)
                End If
            End If
        End Function

        ''' <summary>
        ''' Puts the cursor back before the first item; a locked enumerator keeps its original
        ''' snapshot.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            Me._iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
