' Builds a per-customer sales tax report that splits each customer's posted invoices into a
' collect set and a non-collect set. ReportStart loads both invoice sets for every customer, pulls
' their inventory sale details and records each customer's transaction IDs as a comma list in a
' hashtable. FetchData then hands out one customer per detail row. Detail_Format totals each
' product's resident and wholesale sales from those lists, prints per-tax sales and stores ItemTax
' records, which ReportFooter_Format later sums per customer into grand totals, tax amounts and
' adjustments. The page handlers share _iPageNumber, which ReportStart zeroes and the page footer
' increments.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports System.Collections
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Export.Pdf
Imports System.Collections.Generic

Partial Public Class rptINVSalesTaxByCustomer
    Inherits SectionReport

    ''' <summary>
    ''' The page header formats before this footer on each page, so PageHeader_Format still sees 0
    ''' on the first page and 1 on the second.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        'Increments the page number variable. Must be done before setting the label in the page footer
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    ''' <summary>
    ''' Runs once before any record is fetched, so every list and hashtable that Detail_Format reads
    ''' must be filled here.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        'Sets page number to zero
        _iPageNumber = 0

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

        lblSubTitle.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right

        Dim oTransaction As Transaction
        ' Row count the detail list had after the previous transaction; comparing against it shows
        ' whether the latest lookup added any rows.
        Dim LastTransactionCount As Integer = 0

        'Empty the collections
        _CollectInventoryDetails.Clear()
        ' Only the inventory detail lists are emptied here; the transaction hashtables and ItemTax
        ' lists are emptied at the end of ReportFooter_Format.
        _NonCollectInventoryDetails.Clear()

        ' The loop variable is the _Customer field, so after the loop it holds the last customer
        ' until FetchData overwrites it. Invoices for every customer in the StartDate to EndDate
        ' range land in the same two shared lists.
        For Each _Customer In _Customers
            _CustomerCollectInvoices.DBFind(False, TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, _Customer.EntityID, 0, StartDate, EndDate)
            _CustomerNonCollectInvoices.DBFind(False, TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, _Customer.EntityID, 0, StartDate, EndDate)
        Next

        'Collect details for collect invoices
        For Each oTransaction In _CustomerCollectInvoices
            ' A voided invoice adds no detail rows and no transaction ID, so its sales never reach
            ' any filter built later.
            If Not oTransaction.IsVoided Then
                'Get Inventory totals for items with the total collected flag.  @ #1
                _CollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, oTransaction.TransactionID)
                ' The count check relies on DBFind(False, ...) adding rows to what is already
                ' loaded. For example, the list holds 3 rows after the first invoice, and the
                ' resident lookup for the second finds nothing, so the count is still 3 and
                ' inventory sale details are loaded for it instead.
                If _CollectInventoryDetails.Count = LastTransactionCount Then
                    _CollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, oTransaction.TransactionID)
                End If
                ' Keyed by the invoice's PrimaryEntityID; Detail_Format reads the entry back using
                ' _Customer.EntityID.
                Call BuildTransactionHash(oTransaction.PrimaryEntityID, oTransaction.TransactionID, _CollectTableOfTransactions)
                ' Taken after any fallback lookup, so the next invoice is compared against
                ' everything loaded so far.
                LastTransactionCount = _CollectInventoryDetails.Count
            End If
        Next

        'Collect details for invoices.
        LastTransactionCount = 0
        ' Same resident-then-inventory fallback as the collect loop, run against the non-collect
        ' list with its own count restarted at 0.
        For Each oTransaction In _CustomerNonCollectInvoices
            If Not oTransaction.IsVoided Then
                'Get Inventory totals for items with the not total collected flag.  @ #1
                _NonCollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, oTransaction.TransactionID)
                If _NonCollectInventoryDetails.Count = LastTransactionCount Then
                    _NonCollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, oTransaction.TransactionID)
                End If
                Call BuildTransactionHash(oTransaction.PrimaryEntityID, oTransaction.TransactionID, _NonCollectTableOfTransactions)
                LastTransactionCount = _NonCollectInventoryDetails.Count
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only _iPageNumber separates the first page from later ones, because the footer has not
    ''' incremented it yet when the first page header formats.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

        Me.lblTitlePerPage.Text = _sTitle

        'Show the Page Header Section only on the first page of the detail
        'regardless of the report footer/header option
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' From the second page on, the header follows the user's header/footer option.
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' This handler never hides the per-page title, so once a second page has formatted, the
        ' title stays visible.
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format

        Me.lblTitle.Text = _sTitle
        ' The subtitle label is hidden when SubTitle is empty, so a blank line does not take up
        ' space in the report header.
        If SubTitle.Length > 0 Then
            Me.lblSubTitle.Text = SubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub

    'Format the detail section
    '********************************************************
    '* This is probably the section of interest
    '* 1. Restrict inventorydetail to only those who collect their total.
    '********************************************************
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' FetchData sets _Customer to Nothing at end of data, so no row is built then.
        If _Customer Is Nothing Then Exit Sub
        ' These eight sums collect, across all products, the per-tax sales for the current
        ' customer; they feed the labels at the end of the handler.
        Dim NonCollectTax1 As Long = 0
        Dim NonCollectTax2 As Long = 0
        Dim NonCollectTax3 As Long = 0
        Dim NonCollectTax4 As Long = 0
        Dim CollectTax1 As Long = 0
        Dim CollectTax2 As Long = 0
        Dim CollectTax3 As Long = 0
        Dim CollectTax4 As Long = 0
        ' These hold one product's per-tax sales and are shared by the non-collect and collect
        ' blocks. They are Integer, so a base price outside Integer range raises OverflowException
        ' on assignment.
        Dim Tax1Sales As Integer
        Dim Tax2Sales As Integer
        Dim Tax3Sales As Integer
        Dim Tax4Sales As Integer
        Dim oProductPrice As ProductPrice

        ' Each product adds at most one non-collect and one collect ItemTax for the customer.
        For Each oProduct As Product In Me.Products

            'NON-COLLECTED VARIABLES
            Dim NonCollectSalesTaxable As Long = 0
            Dim NonCollectSalesExempt As Long = 0
            Dim NonCollectSalesTax1 As Long = 0
            Dim NonCollectSalesTax2 As Long = 0
            Dim NonCollectSalesTax3 As Long = 0
            Dim NonCollectSalesTax4 As Long = 0
            Dim NonCollectSalesExemptAmount As Long = 0
            Dim NonCollectSalesTaxExemptAmount As Long = 0
            Dim NonCollectSalesBasePrice As Long = 0
            Dim NonCollectWholesaleTaxable As Long = 0
            Dim NonCollectWholesaleExempt As Long = 0
            Dim NonCollectSalesTotalBasePrice As Integer = 0

            'COLLECTED VARIABLES
            Dim CollectSalesTaxable As Long = 0
            Dim CollectSalesExempt As Long = 0
            Dim CollectSalesTax1 As Long = 0
            Dim CollectSalesTax2 As Long = 0
            Dim CollectSalesTax3 As Long = 0
            Dim CollectSalesTax4 As Long = 0
            Dim CollectSalesExemptAmount As Long = 0
            Dim CollectSalesTaxExemptAmount As Long = 0
            Dim CollectSalesBasePrice As Long = 0
            Dim CollectWholesaleTaxable As Long = 0
            Dim CollectWholesaleExempt As Long = 0
            Dim CollectSalesTotalBasePrice As Integer = 0

            ' Price list of the current customer, used for both the price lookup and the ItemTax
            ' records.
            Dim iPriceListID As Integer = 0

            ' Set on each pass through the product loop; the value is the same customer name every
            ' time.
            Me.lblCustomer.Text = _Customer.Name

            ' The filter is built from the customer's hashtable string. With stored ", 101, 102"
            ' it reads "TransactionID IN (-1, 101, 102)". If the customer has no entry, the
            ' Hashtable returns Nothing and the list is just "(-1)". Resident totals use Type = 5
            ' and wholesale totals use Type = 4.
            Call _NonCollectInventoryDetails.GetResidentTotals( _
                "ProductID = " & oProduct.ProductID & " AND Type = 5" & " AND TransactionID IN (-1" & _NonCollectTableOfTransactions.Item(_Customer.EntityID) & ")", _
                NonCollectSalesExempt, 0, NonCollectSalesBasePrice, NonCollectSalesTaxable, True, NonCollectSalesTax1, NonCollectSalesTax2, NonCollectSalesTax3, NonCollectSalesTax4, 0, 0, False, True, _
                NonCollectSalesExemptAmount, NonCollectSalesTaxExemptAmount)

            ' Same resident totals as above, computed from the collect detail list and the collect
            ' transaction hashtable.
            Call _CollectInventoryDetails.GetResidentTotals("ProductID = " & oProduct.ProductID & " AND Type = 5" & " AND TransactionID IN (-1" & _CollectTableOfTransactions.Item(_Customer.EntityID) & ")", _
                 CollectSalesExempt, 0, CollectSalesBasePrice, CollectSalesTaxable, True, CollectSalesTax1, CollectSalesTax2, CollectSalesTax3, CollectSalesTax4, _
                 0, 0, False, True, CollectSalesExemptAmount, CollectSalesTaxExemptAmount)

            ' Of the wholesale results, only the exempt total is used here, as part of the test
            ' for whether a row is produced.
            Call _NonCollectInventoryDetails.GetWholesaleTotals("ProductID = " & oProduct.ProductID & " AND Type = 4" & " AND TransactionID IN (-1" & _
                _NonCollectTableOfTransactions.Item(_Customer.EntityID) & ")", NonCollectWholesaleTaxable, 0, 0, _
                NonCollectWholesaleExempt, True, 0, 0, False)

            Call _CollectInventoryDetails.GetWholesaleTotals("ProductID = " & oProduct.ProductID & " AND Type = 4" & " AND TransactionID IN (-1" & _
                _CollectTableOfTransactions.Item(_Customer.EntityID) & ")", CollectWholesaleTaxable, 0, 0, _
                CollectWholesaleExempt, True, 0, 0, False)

            ' A customer missing from _CustomerPricesHash gives Nothing, which becomes 0 in the
            ' Integer.
            iPriceListID = _CustomerPricesHash.Item(_Customer.EntityID)

            _PriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, iPriceListID)
            ' The price is found by product and price list together, so each product needs a row
            ' in the customer's price list.
            oProductPrice = _CustPrices.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList, oProduct.ProductID, iPriceListID)

            ' The check runs before the nonzero-sales test. Any product in Products that has no
            ' price in this list stops the whole report with a message box and an exception, even
            ' when the customer never bought that product.
            If oProductPrice Is Nothing Then
                MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
                Throw New Exception("The customer site does not have a Price list assigned.")
            End If

            'Do not show empty row in the report if all the totals are zero
            If NonCollectSalesTaxable <> 0 OrElse NonCollectWholesaleExempt <> 0 OrElse NonCollectSalesExempt <> 0 Then

                ' The reset is needed because these variables carry over from the previous block
                ' and product. Without it, a tax the price is not flagged for would keep the
                ' earlier value.
                Tax1Sales = 0
                Tax2Sales = 0
                Tax3Sales = 0
                Tax4Sales = 0

                NonCollectSalesTotalBasePrice = 0
                NonCollectSalesTotalBasePrice = NonCollectSalesTaxable * oProductPrice.ExemptAmount

                ' When the price list is not taxable, the taxable part is split off and the base
                ' price is computed from it. Otherwise the amounts from GetResidentTotals are used
                ' as they are.
                If ((Not _PriceList.IsTaxable())) Then
                    Dim oCustDetail As CustomerDetail
                    oCustDetail = _Customer.GetCustomerDetail

                    ' For a price taxed under any of the four taxes, the tax-exempt part is the
                    ' quantity times the price's TaxExemptAmount. For example, 10 × 25 = 250.
                    ' Otherwise the whole exempt total is treated as tax-exempt.
                    If (oProductPrice.IsTaxable OrElse oProductPrice.IsTaxable2 OrElse oProductPrice.IsTaxable3 OrElse oProductPrice.IsTaxable4) Then
                        NonCollectSalesTaxExemptAmount = NonCollectSalesTaxable * oProductPrice.TaxExemptAmount
                    Else
                        NonCollectSalesTaxExemptAmount = NonCollectSalesExempt
                    End If

                    ' Continuing the example, an exempt total of 1200 leaves 1200 − 250 = 950. A
                    ' price with no tax flags always leaves 0.
                    NonCollectSalesExemptAmount = NonCollectSalesExempt - NonCollectSalesTaxExemptAmount
                    ' The result replaces the earlier quantity × ExemptAmount value for this row.
                    NonCollectSalesTotalBasePrice = oCustDetail.GetBasePrice(oProductPrice, NonCollectSalesExemptAmount, NonCollectSalesTax1, NonCollectSalesTax2, NonCollectSalesTax3, NonCollectSalesTax4)

                    ' Records the amount per tax flag in _TaxInfoList; ReportFooter_Format passes
                    ' this list to getSalesExcludeTaxes when it computes adjustments.
                    Call AddSalesToSegragatedTaxes(_Customer.EntityID, NonCollectSalesExemptAmount, oProductPrice.IsTaxable, oProductPrice.IsTaxable2, oProductPrice.IsTaxable3, oProductPrice.IsTaxable4, _TaxInfoList)

                    ' A price flagged for several taxes puts the same base price into each of
                    ' those columns, so the four columns can overlap rather than split the sales.
                    If oProductPrice.IsTaxable Then
                        Tax1Sales = NonCollectSalesTotalBasePrice
                    End If
                    If oProductPrice.IsTaxable2 Then
                        Tax2Sales = NonCollectSalesTotalBasePrice
                    End If
                    If oProductPrice.IsTaxable3 Then
                        Tax3Sales = NonCollectSalesTotalBasePrice
                    End If
                    If oProductPrice.IsTaxable4 Then
                        Tax4Sales = NonCollectSalesTotalBasePrice
                    End If
                Else
                    ' Here each SalesTax value from GetResidentTotals acts as a Boolean: any
                    ' nonzero value counts as that tax applying, and the exempt amount left by
                    ' that call becomes the tax's sales.
                    NonCollectSalesTotalBasePrice = NonCollectSalesExempt
                    If NonCollectSalesTax1 Then Tax1Sales = NonCollectSalesExemptAmount
                    If NonCollectSalesTax2 Then Tax2Sales = NonCollectSalesExemptAmount
                    If NonCollectSalesTax3 Then Tax3Sales = NonCollectSalesExemptAmount
                    If NonCollectSalesTax4 Then Tax4Sales = NonCollectSalesExemptAmount
                End If

                ' Adds this product's per-tax sales to the customer's sums shown on the row.
                NonCollectTax1 = NonCollectTax1 + Tax1Sales
                NonCollectTax2 = NonCollectTax2 + Tax2Sales
                NonCollectTax3 = NonCollectTax3 + Tax3Sales
                NonCollectTax4 = NonCollectTax4 + Tax4Sales

                ' ReportFooter_Format later sums these records per CustomerID through GetTotals,
                ' so each customer's footer figures depend on this handler having run for that
                ' customer.
                Dim oItemTax As New ItemTax
                oItemTax.CustomerID = _Customer.EntityID
                oItemTax.PriceListID = iPriceListID
                oItemTax.SalesTax1 = NonCollectSalesTax1
                oItemTax.SalesTax2 = NonCollectSalesTax2
                oItemTax.SalesTax3 = NonCollectSalesTax3
                oItemTax.SalesTax4 = NonCollectSalesTax4
                oItemTax.Tax1Sales = Tax1Sales
                oItemTax.Tax2Sales = Tax2Sales
                oItemTax.Tax3Sales = Tax3Sales
                oItemTax.Tax4Sales = Tax4Sales
                ' A new ItemTax starts fresh, so += simply stores this product's exempt amount.
                oItemTax.TaxableSales += NonCollectSalesExemptAmount
                _NonCollectListOfItemTax.Add(oItemTax)
            End If

            'Do not show empty row in the report if all the totals are zero
            If CollectSalesTaxable <> 0 OrElse CollectWholesaleExempt <> 0 OrElse CollectSalesExempt <> 0 Then

                ' Mirrors the non-collect block, but uses the WebTaxable flags, GetBasePriceWeb
                ' and _CollectTaxInfoList.
                Tax1Sales = 0
                Tax2Sales = 0
                Tax3Sales = 0
                Tax4Sales = 0
                CollectSalesTotalBasePrice = 0
                CollectSalesTotalBasePrice = CollectSalesTaxable * oProductPrice.ExemptAmount

                If ((Not _PriceList.IsTaxable())) Then

                    ' Same taxable/non-taxable split as the non-collect block, tested on the
                    ' price's WebTaxable flags instead of IsTaxable.
                    If oProductPrice.WebTaxable OrElse oProductPrice.WebTaxable2 OrElse oProductPrice.WebTaxable3 OrElse oProductPrice.WebTaxable4 Then
                        CollectSalesTaxExemptAmount = CollectSalesTaxable * oProductPrice.TaxExemptAmount
                    Else
                        CollectSalesTaxExemptAmount = CollectSalesExempt
                    End If

                    CollectSalesExemptAmount = CollectSalesExempt - CollectSalesTaxExemptAmount
                    ' The customer detail is fetched inline here, where the non-collect block
                    ' stores it in a local first.
                    CollectSalesTotalBasePrice = _Customer.GetCustomerDetail.GetBasePriceWeb(oProductPrice, CollectSalesExemptAmount, CollectSalesTax1, CollectSalesTax2, CollectSalesTax3, CollectSalesTax4)

                    ' Feeds _CollectTaxInfoList, which the footer reads for the collect (web)
                    ' adjustments.
                    Call AddSalesToSegragatedTaxes(_Customer.EntityID, CollectSalesExemptAmount, oProductPrice.WebTaxable, oProductPrice.WebTaxable2, oProductPrice.WebTaxable3, oProductPrice.WebTaxable4, _CollectTaxInfoList)

                    If oProductPrice.WebTaxable Then
                        Tax1Sales = CollectSalesTotalBasePrice
                    End If
                    If oProductPrice.WebTaxable2 Then
                        Tax2Sales = CollectSalesTotalBasePrice
                    End If
                    If oProductPrice.WebTaxable3 Then
                        Tax3Sales = CollectSalesTotalBasePrice
                    End If
                    If oProductPrice.WebTaxable4 Then
                        Tax4Sales = CollectSalesTotalBasePrice
                    End If
                Else
                    CollectSalesTotalBasePrice = CollectSalesExempt
                    ' Any nonzero collect SalesTax value counts as that tax applying.
                    If CollectSalesTax1 Then Tax1Sales = CollectSalesExemptAmount
                    If CollectSalesTax2 Then Tax2Sales = CollectSalesExemptAmount
                    If CollectSalesTax3 Then Tax3Sales = CollectSalesExemptAmount
                    If CollectSalesTax4 Then Tax4Sales = CollectSalesExemptAmount
                End If

                CollectTax1 = CollectTax1 + Tax1Sales
                CollectTax2 = CollectTax2 + Tax2Sales
                CollectTax3 = CollectTax3 + Tax3Sales
                CollectTax4 = CollectTax4 + Tax4Sales

                Dim oItemTax As New ItemTax
                oItemTax.CustomerID = _Customer.EntityID
                oItemTax.PriceListID = iPriceListID
                oItemTax.SalesTax1 = CollectSalesTax1
                oItemTax.SalesTax2 = CollectSalesTax2
                oItemTax.SalesTax3 = CollectSalesTax3
                oItemTax.SalesTax4 = CollectSalesTax4
                oItemTax.Tax1Sales = Tax1Sales
                oItemTax.Tax2Sales = Tax2Sales
                oItemTax.Tax3Sales = Tax3Sales
                oItemTax.Tax4Sales = Tax4Sales
                oItemTax.TaxableSales += CollectSalesExemptAmount
                ' The footer sums these through GetTotals into the collect totals.
                _CollectListOfItemTax.Add(oItemTax)
            End If

        Next

        ' Non-collect sums fill the lblTax labels and collect sums fill the lblWeb labels;
        ' MoneyFormatShort receives the Long sums directly.
        Me.lblTax1Sales.Text = MoneyFormatShort(NonCollectTax1)
        Me.lblTax2Sales.Text = MoneyFormatShort(NonCollectTax2)
        Me.lblTax3Sales.Text = MoneyFormatShort(NonCollectTax3)
        Me.lblTax4Sales.Text = MoneyFormatShort(NonCollectTax4)

        Me.lblWebTax1Sales.Text = MoneyFormatShort(CollectTax1)
        Me.lblWebTax2Sales.Text = MoneyFormatShort(CollectTax2)
        Me.lblWebTax3Sales.Text = MoneyFormatShort(CollectTax3)
        Me.lblWebTax4Sales.Text = MoneyFormatShort(CollectTax4)

    End Sub
    ''' <summary>
    ''' Each call puts a comma before the ID, so the string's starting value must already be a valid
    ''' first list item. For example, a start of "0" plus calls with 7 and 9 gives "0,7,9", which
    ''' the filter in RemoveCustomersWithoutProductList can parse.
    ''' </summary>
    Private Sub BuildIDList(ByVal EntityID As String)

        _ListOfIdsToRemove = _ListOfIdsToRemove & "," & EntityID

    End Sub
    ''' <summary>
    ''' "new string" marks that no name has been recorded yet. Adding "A" and then "B" gives "A, B".
    ''' </summary>
    Private Sub BuildNameList(ByVal CustomerName As String)

        If _CustomersLeftOut = "new string" Then

            _CustomersLeftOut = CustomerName

        Else

            _CustomersLeftOut = _CustomersLeftOut & ", " & CustomerName

        End If

    End Sub
    ''' <summary>
    ''' Each entry's value starts with ", ". This lets Detail_Format put it right after "-1" inside
    ''' an IN list.
    ''' </summary>
    Private Sub BuildTransactionHash(ByVal EntityID As Long, ByVal TransactionID As Long, ByRef TableOfTransactions As Hashtable)

        'Add to (or build) a list of transactions that have been requested for
        'the site for the customer for faster searching later

        If TableOfTransactions.ContainsKey(EntityID) Then

            ' For example, a stored value of ", 101" becomes ", 101, 102" after transaction 102 is
            ' added.
            TableOfTransactions(EntityID) = _
                TableOfTransactions(EntityID) & (", " & TransactionID)

        Else

            TableOfTransactions.Add(EntityID, ", " & TransactionID)

        End If

    End Sub
    ''' <summary>
    ''' Warns only if at least one name replaced the "new string" marker. It then hides the listed
    ''' customers and sorts the rest by name.
    ''' </summary>
    Private Sub RemoveCustomersWithoutProductList()

        If _CustomersLeftOut <> "new string" Then

            MsgBox(_CustomersLeftOut & ": Customer(s) which don't have a price list assigned are left out of the report")

        End If

        ' Only current rows are kept and the listed EntityIDs are left out; the ID string must
        ' parse as a list for the filter to work.
        _Customers.ActivateFilter("EntityID Not In (" & _ListOfIdsToRemove & ")", "Name ASC", DataViewRowState.CurrentRows)

    End Sub
    ''' <summary>
    ''' Each successful MoveNext becomes one detail row for the customer it lands on.
    ''' </summary>
    Private Sub rptINVSalesTaxByCustomer_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _CustomerEnumerator.MoveNext Then

            eArgs.EOF = False
            _Customer = _CustomerEnumerator.Current

        Else

            eArgs.EOF = True
            ' Clearing _Customer lets Detail_Format skip any format call that comes after the end
            ' of data.
            _Customer = Nothing

        End If

    End Sub
    ''' <summary>
    ''' Unlike Detail_Format, this loop walks _Customers directly, so it reads every customer's
    ''' ItemTax records in one pass after all detail rows are done.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format

        Dim oCustDetail As CustomerDetail
        Dim iPriceListID As Integer
        Dim Tax1Total As Integer
        Dim Tax2Total As Integer
        Dim Tax3Total As Integer
        Dim Tax4Total As Integer
        Dim WebTax1Total As Integer
        Dim WebTax2Total As Integer
        Dim WebTax3Total As Integer
        Dim WebTax4Total As Integer
        Dim iTotalTax1 As Integer
        Dim iTotalTax2 As Integer
        Dim iTotalTax3 As Integer
        Dim iTotalTax4 As Integer
        Dim iTotalWebTax1 As Integer
        Dim iTotalWebTax2 As Integer
        Dim iTotalWebTax3 As Integer
        Dim iTotalWebTax4 As Integer
        Dim lSalesTaxAdjustment1 As Long
        Dim lSalesTaxAdjustment2 As Long
        Dim lSalesTaxAdjustment3 As Long
        Dim lSalesTaxAdjustment4 As Long
        Dim lCollectSalesTaxAdjustment1 As Long
        Dim lCollectSalesTaxAdjustment2 As Long
        Dim lCollectSalesTaxAdjustment3 As Long
        Dim lCollectSalesTaxAdjustment4 As Long
        Dim iTotalTaxableAdjustment1 As Integer
        Dim iTotalTaxableAdjustment2 As Integer
        Dim iTotalTaxableAdjustment3 As Integer
        Dim iTotalTaxableAdjustment4 As Integer
        Dim iTotalWebTaxableAdjustment1 As Integer
        Dim iTotalWebTaxableAdjustment2 As Integer
        Dim iTotalWebTaxableAdjustment3 As Integer
        Dim iTotalWebTaxableAdjustment4 As Integer
        Dim iSalesRoundingAdjustment1 As Integer
        Dim iSalesRoundingAdjustment2 As Integer
        Dim iSalesRoundingAdjustment3 As Integer
        Dim iSalesRoundingAdjustment4 As Integer
        Dim iWebSalesRoundingAdjustment1 As Integer
        Dim iWebSalesRoundingAdjustment2 As Integer
        Dim iWebSalesRoundingAdjustment3 As Integer
        Dim iWebSalesRoundingAdjustment4 As Integer
        Dim iNonCollectAdjustment1 As Integer
        Dim iNonCollectAdjustment2 As Integer
        Dim iNonCollectAdjustment3 As Integer
        Dim iNonCollectAdjustment4 As Integer
        Dim iCollectAdjustment1 As Integer
        Dim iCollectAdjustment2 As Integer
        Dim iCollectAdjustment3 As Integer
        Dim iCollectAdjustment4 As Integer
        Dim iRoundingAdjustments As Integer
        ' Set for each customer from the price list's markup method; it chooses which way the
        ' footer figures are built.
        Dim bTaxableAdjustments As Boolean

        'Combine no-collect and collect totals into the footer
        For Each oCustomer As FinancialEntity In _Customers

            ' The customer detail supplies the tax rates used in the rounding step below.
            oCustDetail = oCustomer.GetCustomerDetail
            ' A customer without an entry gives price list ID 0, and the Find result is checked
            ' for Nothing below.
            iPriceListID = _CustomerPricesHash.Item(oCustomer.EntityID)
            _PriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, iPriceListID)

            Dim iTotalNonCollectTaxableSales As Integer = 0
            Dim iTotalNonCollectTax1 As Integer = 0
            Dim iTotalNonCollectTax2 As Integer = 0
            Dim iTotalNonCollectTax3 As Integer = 0
            Dim iTotalNonCollectTax4 As Integer = 0
            Dim iTotalNonCollectSalesTax1 As Integer = 0
            Dim iTotalNonCollectSalesTax2 As Integer = 0
            Dim iTotalNonCollectSalesTax3 As Integer = 0
            Dim iTotalNonCollectSalesTax4 As Integer = 0
            ' GetTotals fills the ByRef totals from the ItemTax records matching this EntityID.
            ' They start at 0 so each customer is summed separately.
            Call GetTotals(oCustomer.EntityID, iTotalNonCollectTaxableSales, iTotalNonCollectTax1, iTotalNonCollectTax2, iTotalNonCollectTax3, iTotalNonCollectTax4, iTotalNonCollectSalesTax1, iTotalNonCollectSalesTax2, iTotalNonCollectSalesTax3, iTotalNonCollectSalesTax4, _NonCollectListOfItemTax)

            Dim iTotalCollectTaxableSales As Integer = 0
            Dim iTotalCollectTax1 As Integer = 0
            Dim iTotalCollectTax2 As Integer = 0
            Dim iTotalCollectTax3 As Integer = 0
            Dim iTotalCollectTax4 As Integer = 0
            Dim iTotalCollectSalesTax1 As Integer = 0
            Dim iTotalCollectSalesTax2 As Integer = 0
            Dim iTotalCollectSalesTax3 As Integer = 0
            Dim iTotalCollectSalesTax4 As Integer = 0
            Call GetTotals(oCustomer.EntityID, iTotalCollectTaxableSales, iTotalCollectTax1, iTotalCollectTax2, iTotalCollectTax3, iTotalCollectTax4, iTotalCollectSalesTax1, iTotalCollectSalesTax2, iTotalCollectSalesTax3, iTotalCollectSalesTax4, _CollectListOfItemTax)

            ' The check comes after GetTotals but before _PriceList is used, so a missing price
            ' list stops the footer with a message and an exception.
            If _PriceList Is Nothing Then
                MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
                Throw New Exception("The customer site does not have a Price list assigned.")
            End If

            bTaxableAdjustments = False
            ' Only these four markup methods take the adjustment path; every other method uses the
            ' simpler totals in the Else branch.
            If _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkupPercentageAndTax Or _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkonPercentageAndTax Or _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax Or _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax Then
                bTaxableAdjustments = True
            End If

            'Sales Tax
            iTotalTax1 = iTotalTax1 + iTotalNonCollectTax1
            ' These totals get every customer's per-tax sales, whichever branch follows.
            iTotalTax2 = iTotalTax2 + iTotalNonCollectTax2
            iTotalTax3 = iTotalTax3 + iTotalNonCollectTax3
            iTotalTax4 = iTotalTax4 + iTotalNonCollectTax4

            iTotalWebTax1 = iTotalWebTax1 + iTotalCollectTax1
            iTotalWebTax2 = iTotalWebTax2 + iTotalCollectTax2
            iTotalWebTax3 = iTotalWebTax3 + iTotalCollectTax3
            iTotalWebTax4 = iTotalWebTax4 + iTotalCollectTax4
            If bTaxableAdjustments Then
                'Taxable Adjustments
                lSalesTaxAdjustment1 = getSalesExcludeTaxes(oCustomer.EntityID, 1, oCustDetail, _TaxInfoList, False)
                ' Non-collect adjustments read _TaxInfoList with False; the collect ones below
                ' read _CollectTaxInfoList with True.
                lSalesTaxAdjustment2 = getSalesExcludeTaxes(oCustomer.EntityID, 2, oCustDetail, _TaxInfoList, False)
                lSalesTaxAdjustment3 = getSalesExcludeTaxes(oCustomer.EntityID, 3, oCustDetail, _TaxInfoList, False)
                lSalesTaxAdjustment4 = getSalesExcludeTaxes(oCustomer.EntityID, 4, oCustDetail, _TaxInfoList, False)

                lCollectSalesTaxAdjustment1 = getSalesExcludeTaxes(oCustomer.EntityID, 1, oCustDetail, _CollectTaxInfoList, True)
                lCollectSalesTaxAdjustment2 = getSalesExcludeTaxes(oCustomer.EntityID, 2, oCustDetail, _CollectTaxInfoList, True)
                lCollectSalesTaxAdjustment3 = getSalesExcludeTaxes(oCustomer.EntityID, 3, oCustDetail, _CollectTaxInfoList, True)
                lCollectSalesTaxAdjustment4 = getSalesExcludeTaxes(oCustomer.EntityID, 4, oCustDetail, _CollectTaxInfoList, True)

                ' Long results are added into Integer totals, so a sum outside Integer range
                ' raises OverflowException.
                iTotalTaxableAdjustment1 = iTotalTaxableAdjustment1 + lSalesTaxAdjustment1
                iTotalTaxableAdjustment2 = iTotalTaxableAdjustment2 + lSalesTaxAdjustment2
                iTotalTaxableAdjustment3 = iTotalTaxableAdjustment3 + lSalesTaxAdjustment3
                iTotalTaxableAdjustment4 = iTotalTaxableAdjustment4 + lSalesTaxAdjustment4

                iTotalWebTaxableAdjustment1 = iTotalWebTaxableAdjustment1 + lCollectSalesTaxAdjustment1
                iTotalWebTaxableAdjustment2 = iTotalWebTaxableAdjustment2 + lCollectSalesTaxAdjustment2
                iTotalWebTaxableAdjustment3 = iTotalWebTaxableAdjustment3 + lCollectSalesTaxAdjustment3
                iTotalWebTaxableAdjustment4 = iTotalWebTaxableAdjustment4 + lCollectSalesTaxAdjustment4

                ' Only this branch turns the adjustment labels visible, and this handler never
                ' hides them. So one qualifying customer is enough to show them.
                lblTotalTaxableAdj1.Visible = True
                lblTotalTaxableAdj2.Visible = True
                lblTotalTaxableAdj3.Visible = True
                lblTotalTaxableAdj4.Visible = True

                lblTotalWebTaxableAdj1.Visible = True
                lblTotalWebTaxableAdj2.Visible = True
                lblTotalWebTaxableAdj3.Visible = True
                lblTotalWebTaxableAdj4.Visible = True

                'Rounding for Sales Tax
                Dim dbTaxSalesRoundingAdj1 As Double = 0
                Dim dbTaxSalesRoundingAdj2 As Double = 0
                Dim dbTaxSalesRoundingAdj3 As Double = 0
                Dim dbTaxSalesRoundingAdj4 As Double = 0
                Dim dbWebTaxSalesRoundingAdj1 As Double = 0
                Dim dbWebTaxSalesRoundingAdj2 As Double = 0
                Dim dbWebTaxSalesRoundingAdj3 As Double = 0
                Dim dbWebTaxSalesRoundingAdj4 As Double = 0

                Dim iSalesNonTaxRoundingAdj1 As Integer = 0
                Dim iSalesNonTaxRoundingAdj2 As Integer = 0
                Dim iSalesNonTaxRoundingAdj3 As Integer = 0
                Dim iSalesNonTaxRoundingAdj4 As Integer = 0
                Dim iWebSalesNonTaxRoundingAdj1 As Integer = 0
                Dim iWebSalesNonTaxRoundingAdj2 As Integer = 0
                Dim iWebSalesNonTaxRoundingAdj3 As Integer = 0
                Dim iWebSalesNonTaxRoundingAdj4 As Integer = 0

                ' Tax for each adjusted sales figure is the sales times the customer's rate for
                ' that tax. The collect figures use the Web rates.
                dbTaxSalesRoundingAdj1 = lSalesTaxAdjustment1 * oCustDetail.TaxRatePercent
                dbTaxSalesRoundingAdj2 = lSalesTaxAdjustment2 * oCustDetail.TaxRate2Percent
                dbTaxSalesRoundingAdj3 = lSalesTaxAdjustment3 * oCustDetail.TaxRate3Percent
                dbTaxSalesRoundingAdj4 = lSalesTaxAdjustment4 * oCustDetail.TaxRate4Percent
                dbWebTaxSalesRoundingAdj1 = lCollectSalesTaxAdjustment1 * oCustDetail.WebTaxRatePercent
                dbWebTaxSalesRoundingAdj2 = lCollectSalesTaxAdjustment2 * oCustDetail.WebTaxRate2Percent
                dbWebTaxSalesRoundingAdj3 = lCollectSalesTaxAdjustment3 * oCustDetail.WebTaxRate3Percent
                dbWebTaxSalesRoundingAdj4 = lCollectSalesTaxAdjustment4 * oCustDetail.WebTaxRate4Percent

                ' Assigning a Double to an Integer rounds to the nearest whole number, with halves
                ' going to the even one. For example, 89.47 becomes 89.
                iSalesNonTaxRoundingAdj1 = dbTaxSalesRoundingAdj1
                iSalesNonTaxRoundingAdj2 = dbTaxSalesRoundingAdj2
                iSalesNonTaxRoundingAdj3 = dbTaxSalesRoundingAdj3
                iSalesNonTaxRoundingAdj4 = dbTaxSalesRoundingAdj4
                iWebSalesNonTaxRoundingAdj1 = dbWebTaxSalesRoundingAdj1
                iWebSalesNonTaxRoundingAdj2 = dbWebTaxSalesRoundingAdj2
                iWebSalesNonTaxRoundingAdj3 = dbWebTaxSalesRoundingAdj3
                iWebSalesNonTaxRoundingAdj4 = dbWebTaxSalesRoundingAdj4

                ' Each rounded-off part lies between −0.5 and 0.5, and all eight are added for
                ' this customer. The running total is rounded again with CInt, so if a customer's
                ' parts add up to 0.47 and the total is 0, it stays 0.
                iRoundingAdjustments = CInt(iRoundingAdjustments + ((dbTaxSalesRoundingAdj1 - iSalesNonTaxRoundingAdj1) + (dbTaxSalesRoundingAdj2 - iSalesNonTaxRoundingAdj2) + (dbTaxSalesRoundingAdj3 - iSalesNonTaxRoundingAdj3) + (dbTaxSalesRoundingAdj4 - iSalesNonTaxRoundingAdj4) + (dbWebTaxSalesRoundingAdj1 - iWebSalesNonTaxRoundingAdj1) + (dbWebTaxSalesRoundingAdj2 - iWebSalesNonTaxRoundingAdj2) + (dbWebTaxSalesRoundingAdj3 - iWebSalesNonTaxRoundingAdj3) + (dbWebTaxSalesRoundingAdj4 - iWebSalesNonTaxRoundingAdj4)))

                'inventory adjustments
                iNonCollectAdjustment1 = lSalesTaxAdjustment1 - iTotalNonCollectTax1
                ' The difference between the adjusted sales and the per-tax sales summed from the
                ' detail rows. For example, 10500 − 10000 gives 500.
                iNonCollectAdjustment2 = lSalesTaxAdjustment2 - iTotalNonCollectTax2
                iNonCollectAdjustment3 = lSalesTaxAdjustment3 - iTotalNonCollectTax3
                iNonCollectAdjustment4 = lSalesTaxAdjustment4 - iTotalNonCollectTax4

                iCollectAdjustment1 = lCollectSalesTaxAdjustment1 - iTotalCollectTax1
                iCollectAdjustment2 = lCollectSalesTaxAdjustment2 - iTotalCollectTax2
                iCollectAdjustment3 = lCollectSalesTaxAdjustment3 - iTotalCollectTax3
                iCollectAdjustment4 = lCollectSalesTaxAdjustment4 - iTotalCollectTax4

                ' These running sums fill the lblSalesRoundingAdj and lblWebSalesRoundingAdj
                ' labels.
                iSalesRoundingAdjustment1 = iSalesRoundingAdjustment1 + iNonCollectAdjustment1
                iSalesRoundingAdjustment2 = iSalesRoundingAdjustment2 + iNonCollectAdjustment2
                iSalesRoundingAdjustment3 = iSalesRoundingAdjustment3 + iNonCollectAdjustment3
                iSalesRoundingAdjustment4 = iSalesRoundingAdjustment4 + iNonCollectAdjustment4

                iWebSalesRoundingAdjustment1 = iWebSalesRoundingAdjustment1 + iCollectAdjustment1
                iWebSalesRoundingAdjustment2 = iWebSalesRoundingAdjustment2 + iCollectAdjustment2
                iWebSalesRoundingAdjustment3 = iWebSalesRoundingAdjustment3 + iCollectAdjustment3
                iWebSalesRoundingAdjustment4 = iWebSalesRoundingAdjustment4 + iCollectAdjustment4

                lblSalesRoundingAdj1.Visible = True
                lblSalesRoundingAdj2.Visible = True
                lblSalesRoundingAdj3.Visible = True
                lblSalesRoundingAdj4.Visible = True

                lblWebSalesRoundingAdj1.Visible = True
                lblWebSalesRoundingAdj2.Visible = True
                lblWebSalesRoundingAdj3.Visible = True
                lblWebSalesRoundingAdj4.Visible = True
                Label2.Visible = True

                'Total Sales Tax Amount

                Tax1Total = Tax1Total + iSalesNonTaxRoundingAdj1
                ' Under the adjustment path, the tax totals are built from the rounded tax on the
                ' adjusted sales.
                Tax2Total = Tax2Total + iSalesNonTaxRoundingAdj2
                Tax3Total = Tax3Total + iSalesNonTaxRoundingAdj3
                Tax4Total = Tax4Total + iSalesNonTaxRoundingAdj4

                WebTax1Total = WebTax1Total + iWebSalesNonTaxRoundingAdj1
                WebTax2Total = WebTax2Total + iWebSalesNonTaxRoundingAdj2
                WebTax3Total = WebTax3Total + iWebSalesNonTaxRoundingAdj3
                WebTax4Total = WebTax4Total + iWebSalesNonTaxRoundingAdj4
            Else
                ' Otherwise the tax totals come straight from the SalesTax sums of the ItemTax
                ' records.
                Tax1Total += iTotalNonCollectSalesTax1
                Tax2Total += iTotalNonCollectSalesTax2
                Tax3Total += iTotalNonCollectSalesTax3
                Tax4Total += iTotalNonCollectSalesTax4

                WebTax1Total += iTotalCollectSalesTax1
                WebTax2Total += iTotalCollectSalesTax2
                WebTax3Total += iTotalCollectSalesTax3
                WebTax4Total += iTotalCollectSalesTax4

                ' Without adjustments, the taxable-adjustment totals just take the per-tax sales
                ' sums.
                iTotalTaxableAdjustment1 += iTotalNonCollectTax1
                iTotalTaxableAdjustment2 += iTotalNonCollectTax2
                iTotalTaxableAdjustment3 += iTotalNonCollectTax3
                iTotalTaxableAdjustment4 += iTotalNonCollectTax4

                iTotalWebTaxableAdjustment1 += iTotalCollectTax1
                iTotalWebTaxableAdjustment2 += iTotalCollectTax2
                iTotalWebTaxableAdjustment3 += iTotalCollectTax3
                iTotalWebTaxableAdjustment4 += iTotalCollectTax4
            End If
        Next

        ' Per-tax sales across all customers; the lblTTLWeb labels show the collect side.
        Me.lblTTLTax1.Text = MoneyFormatShort(iTotalTax1)
        Me.lblTTLTax2.Text = MoneyFormatShort(iTotalTax2)
        Me.lblTTLTax3.Text = MoneyFormatShort(iTotalTax3)
        Me.lblTTLTax4.Text = MoneyFormatShort(iTotalTax4)

        Me.lblTTLWebTax1.Text = MoneyFormatShort(iTotalWebTax1)
        Me.lblTTLWebTax2.Text = MoneyFormatShort(iTotalWebTax2)
        Me.lblTTLWebTax3.Text = MoneyFormatShort(iTotalWebTax3)
        Me.lblTTLWebTax4.Text = MoneyFormatShort(iTotalWebTax4)

        Me.lblSalesTaxLabel.Text = "Sales Tax 1:"
        Me.lblSalesTax2Label.Text = "Sales Tax 2:"
        Me.lblSalesTax3Label.Text = "Sales Tax 3:"
        Me.lblSalesTax4Label.Text = "Sales Tax 4:"
        ' Tax amounts use MoneyFormat, while the sales figures use MoneyFormatShort.
        Me.lblSalesTax.Text = MoneyFormat(Tax1Total)
        Me.lblSalesTax2.Text = MoneyFormat(Tax2Total)
        Me.lblSalesTax3.Text = MoneyFormat(Tax3Total)
        Me.lblSalesTax4.Text = MoneyFormat(Tax4Total)

        Me.lblWebSalesTax1.Text = MoneyFormat(WebTax1Total)
        Me.lblWebSalesTax2.Text = MoneyFormat(WebTax2Total)
        Me.lblWebSalesTax3.Text = MoneyFormat(WebTax3Total)
        Me.lblWebSalesTax4.Text = MoneyFormat(WebTax4Total)

        ' The total of the rounded-off parts added up in the adjustment branch.
        Me.lblRoundingAdjustments.Text = MoneyFormat(iRoundingAdjustments)

        ' The lblTotalTaxableAdj and lblTotalWebTaxableAdj labels get text even when they were
        ' never made visible.
        Me.lblTotalTaxableAdj1.Text = MoneyFormatShort(iTotalTaxableAdjustment1)
        Me.lblTotalTaxableAdj2.Text = MoneyFormatShort(iTotalTaxableAdjustment2)
        Me.lblTotalTaxableAdj3.Text = MoneyFormatShort(iTotalTaxableAdjustment3)
        Me.lblTotalTaxableAdj4.Text = MoneyFormatShort(iTotalTaxableAdjustment4)

        Me.lblTotalWebTaxableAdj1.Text = MoneyFormatShort(iTotalWebTaxableAdjustment1)
        Me.lblTotalWebTaxableAdj2.Text = MoneyFormatShort(iTotalWebTaxableAdjustment2)
        Me.lblTotalWebTaxableAdj3.Text = MoneyFormatShort(iTotalWebTaxableAdjustment3)
        Me.lblTotalWebTaxableAdj4.Text = MoneyFormatShort(iTotalWebTaxableAdjustment4)

        Me.lblSalesRoundingAdj1.Text = MoneyFormatShort(iSalesRoundingAdjustment1)
        Me.lblSalesRoundingAdj2.Text = MoneyFormatShort(iSalesRoundingAdjustment2)
        Me.lblSalesRoundingAdj3.Text = MoneyFormatShort(iSalesRoundingAdjustment3)
        Me.lblSalesRoundingAdj4.Text = MoneyFormatShort(iSalesRoundingAdjustment4)

        Me.lblWebSalesRoundingAdj1.Text = MoneyFormatShort(iWebSalesRoundingAdjustment1)
        Me.lblWebSalesRoundingAdj2.Text = MoneyFormatShort(iWebSalesRoundingAdjustment2)
        Me.lblWebSalesRoundingAdj3.Text = MoneyFormatShort(iWebSalesRoundingAdjustment3)
        Me.lblWebSalesRoundingAdj4.Text = MoneyFormatShort(iWebSalesRoundingAdjustment4)

        'Empty the lists and collections
        _NonCollectTableOfTransactions.Clear()
        ' Emptying these makes the next run start without old transactions or ItemTax records.
        ' _CustomerPricesHash is cleared too, so it must be filled again before Detail_Format or
        ' this handler reads it.
        _CollectTableOfTransactions.Clear()
        _CustomerPricesHash.Clear()
        _CollectListOfItemTax.Clear()
        _NonCollectListOfItemTax.Clear()

    End Sub

End Class
