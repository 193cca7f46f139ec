' Builds a product sales and cost-of-goods report with one detail row per product. Each row shows
' units, sales, cost and cost as a percentage of sales. Callers set Customer, dates,
' InventoryLocations and the cost mode before Products, because the Products setter starts the
' product enumerator and loads data using those values. ReportStart loads the account balance
' changes, and FetchData then moves through the products while narrowing the customer-filtered
' account lists to the current one. Detail_Format adds each row's sales and cost to the running
' totals, which ReportFooter_Format prints and then resets. In handheld mode, inventory detail
' records take the place of account ledgers.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Imports libLockdown
Imports clDatabase
Imports appLockdown.clsReportDesign
Imports appLockdown.modPrinting


Public Class rptINVProductSalesCOGS
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Running totals added to by each visible detail row, printed in the report footer and then
    ''' reset to zero there.
    ''' </summary>
    Private _TotalSales As Long
    Private _TotalCost As Long
    Private _TotalTaxableSales As Integer
    ''' <summary>
    ''' Tax recorded separately on inventory detail lines in handheld mode; the footer reads it for
    ''' the ManualWithCommissionTax price list method.
    ''' </summary>
    Private _TotalTaxCollectedSeparately As Integer

    ''' <summary>
    ''' Maps a customer EntityID to that customer's accumulated sales amount in handheld mode; the
    ''' footer reads it to work out the tax share.
    ''' </summary>
    Private _CustomerTotals As New Hashtable

    Private _Products As ProductList
    Private _Product As Product

    Private _ProductEnumerator As ProductList.ProductsEnumerator
    Private _ProductAccounts As New AccountList
    ''' <summary>
    ''' Holds the same inventory accounts as _ProductAccounts but is never narrowed by customer, so
    ''' its balance changes cover every site.
    ''' </summary>
    Private _ProductAccountsNOFILT As New AccountList
    Private _CustProdSalesAccts As New AccountList
    Private _FilteredProductAccounts As New AccountList
    Private _FilteredCustProdSalesAccts As New AccountList
    Private _InventoryDetails As New InventoryDetailList
    Private _IndInventoryDetail As InventoryDetail
    Private _COGSAccts As New AccountList
    Private _AccountChanges As AccountChanges
    Private _Customers As FinancialEntityList
    Private _ShowAvgCost As Boolean = False
    Private _CustomerDetails As New CustomerDetailList

    ''' <summary>
    ''' Takes effect only when ShowAvgCost is False; it then needs LastCostInventoryLocation set,
    ''' because Detail_Format looks up each product's last cost there.
    ''' </summary>
    Public Property ShowLastCost As Boolean

    ''' <summary>
    ''' The setter also relabels the cost column header, so the change shows without any other call.
    ''' </summary>
    Public Property ShowAvgCost As Boolean
        Get
            Return _ShowAvgCost
        End Get
        Set(value As Boolean)
            _ShowAvgCost = value
            If _ShowAvgCost Then
                lblCostHdr.Text = "Avg Cost"
            Else
                lblCostHdr.Text = "Cost"
            End If
        End Set
    End Property

    Public Property Customer As FinancialEntityList
        Get
            Return _Customers
        End Get
        Set(value As FinancialEntityList)
            _Customers = value

            ' Loads every customer detail record; the footer looks these up by EntityID to get the
            ' price list and tax rate.
            _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ALL, 0)
        End Set
    End Property

    ''' <summary>
    ''' Copies only the rows for the selected customers into the filtered account lists; FetchData
    ''' later narrows those lists to one product.
    ''' </summary>
    Private Sub CustomerFilter()
        _CustProdSalesAccts.DeactivateFilter()
        _ProductAccounts.DeactivateFilter()

        Dim s As String

        Dim oCustomer As FinancialEntity

        For Each oCustomer In _Customers
            ' Builds an OR expression such as "EntityID = 5 OR EntityID = 9 OR ", and the next
            ' step trims the trailing " OR " (4 characters).
            s &= "EntityID = " & oCustomer.EntityID & " OR "
        Next
        If Not s Is Nothing Then
            s = s.Remove(s.Length - 4, 4)
        End If
        If Not _Customers Is Nothing Then


            _FilteredCustProdSalesAccts.Clear()
            _FilteredProductAccounts.Clear()

            ' CopyInto takes the current rows that match the customer expression from the
            ' unfiltered lists into the filtered lists' datasets, which were emptied just before.
            _CustProdSalesAccts.CopyInto(_FilteredCustProdSalesAccts.BaseDataset, s, DataViewRowState.CurrentRows)
            _ProductAccounts.CopyInto(_FilteredProductAccounts.BaseDataset, s, DataViewRowState.CurrentRows)

        End If
    End Sub

    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            ' FetchData advances this enumerator, so setting Products also sets the order and the
            ' set of report rows.
            _ProductEnumerator = _Products.GetLockedEnumerator

            ' Without handheld mode, sales and COGS come from account ledgers. With handheld mode,
            ' inventory detail records for each customer between StartDate and EndDate are loaded
            ' instead, so the dates must already be set.
            If Globals.GlobalSettings.UserOptions.HandheldEnable("") = False Then
                _CustProdSalesAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_CUSTOMERSITE_SALES)
                _COGSAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.EXPENSE_COGS)
                ' Runs here and again in ReportStart; the second call picks up the inventory
                ' accounts that ReportStart loads for each location.
                CustomerFilter()

            Else

                Dim iTransList As New TransactionList

                If _Customers Is Nothing OrElse _Customers.Count = 0 Then
                    _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
                End If

                Dim oCustomer As FinancialEntity

                For Each oCustomer In _Customers
                    ' Each call passes False, so the records for every customer are added to the
                    ' same list rather than replacing it.
                    _InventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.All, 0, oCustomer.EntityID, StartDate, EndDate)
                Next

            End If

        End Set
    End Property

    Public Property StartDate As Date

    Public Property EndDate As Date

    Public Property InventoryLocations As FinancialEntityList

    Public Property LastCostInventoryLocation As FinancialEntity

    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the rendered document after the title.
            Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String


    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Increases once for each page footer formatted, so the label shows the page being
        ' finished; ReportStart sets it back to zero for each run.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Resets the page counter so the header logic treats the first page of a new run as page
        ' zero.
        _iPageNumber = 0

        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)
        Dim oLocation As FinancialEntity

        If Globals.GlobalSettings.UserOptions.HandheldEnable("") = False Then
            _ProductAccounts.Clear()
            _ProductAccountsNOFILT.Clear()

            ' Gathers the inventory accounts of every selected location into both lists; only
            ' _ProductAccounts is later narrowed by customer.
            For Each oLocation In _InventoryLocations
                _ProductAccounts.DBFindInventoryAccounts(False, 0, oLocation.EntityID)
                _ProductAccountsNOFILT.DBFindInventoryAccounts(False, 0, oLocation.EntityID)
            Next
        End If

        _AccountChanges = New clDatabase.AccountChanges
        _AccountChanges.SinceDate = Me.StartDate
        _AccountChanges.EndDate = Me.EndDate
        _AccountChanges.UseEndDate = True
        ' Loads the balance changes between StartDate and EndDate; every ledger-based figure in
        ' Detail_Format reads from this object.
        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)

        CustomerFilter()

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The footer has not yet run on the first page, so the header always shows there; later
        ' pages follow the user's header and footer option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle

        If Len(SubTitle) > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim iSalesIncome As Integer
        Dim iUnits As Int64
        Dim iCostUnits As Integer
        Dim oAcct As Account
        Dim iCost As Int64

        Dim oInventoryDetails As New InventoryDetailList

        Dim oLocation As FinancialEntity
        Dim oCustProduct As InventoryProduct


        If Not _Product Is Nothing Then

            ' Looked up before any figures are computed, so a product missing from the last-cost
            ' location stops the report with an exception.
            If Not _LastCostInventoryLocation Is Nothing Then
                oCustProduct = CType(Globals.GlobalSettings.InventoryProducts.Item(_LastCostInventoryLocation.EntityID), InventoryProductList).Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)

                If oCustProduct Is Nothing Then
                    Throw New Exception("Could not find inventory specific data for the product " & _Product.OrderCode & " " & _Product.ShortDescription)
                End If
            End If

            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription

            If Globals.GlobalSettings.UserOptions.HandheldEnable("") = False Then

                For Each oAcct In _FilteredProductAccounts
                    ' Units come from the customer-filtered quantity accounts, which FetchData has
                    ' narrowed to this product.
                    iUnits += _AccountChanges.GetBalanceChangeByID(oAcct.AccountID, oAcct.IsDebitBalance)
                Next

            Else

                Dim oCustomer As FinancialEntity

                For Each oCustomer In _Customers
                    Dim version5s As String
                    ' Picks the record type by whether the report ends before the upgrade date; if
                    ' nothing matches, the filter is applied again without a type condition.
                    If EndDate < Globals.GlobalSettings.UserOptions.Version5UpgradeDate Then
                        version5s = " AND Type=4"
                    Else
                        version5s = " AND Type=5"
                    End If
                    _InventoryDetails.ActivateFilter("ProductOrderCode=" & _Product.OrderCode & version5s & " AND CustomerSiteID = " & oCustomer.EntityID, "", DataViewRowState.CurrentRows)
                    If _InventoryDetails.Count = 0 Then
                        _InventoryDetails.DeactivateFilter()
                        _InventoryDetails.ActivateFilter("ProductOrderCode=" & _Product.OrderCode & " AND CustomerSiteID = " & oCustomer.EntityID, "", DataViewRowState.CurrentRows)
                    End If
                    ' The loop variable is the field _IndInventoryDetail, so the last record
                    ' visited stays in it after the loop ends.
                    For Each _IndInventoryDetail In _InventoryDetails
                        If _IndInventoryDetail.ProductID = _Product.ProductID Then
                            iUnits += _IndInventoryDetail.QtyOrdered
                            iCostUnits += _IndInventoryDetail.QtyOrdered

                            If _IndInventoryDetail.Type = InventoryDetail.InventoryDetailType.InventorySale Then
                                iSalesIncome += _IndInventoryDetail.ResidentSubTotalAmount
                                _TotalTaxCollectedSeparately += _IndInventoryDetail.ResidentTaxAmount
                            ElseIf _IndInventoryDetail.Type = InventoryDetail.InventoryDetailType.ResidentOrder Then

                                ' Resident orders after the upgrade date use the order total.
                                ' Earlier ones use the subtotal, with their tax added to the
                                ' separate tax total.
                                If (_IndInventoryDetail.DateOrdered > Globals.GlobalSettings.UserOptions.Version5UpgradeDate) Then
                                    iSalesIncome += _IndInventoryDetail.UnitOrderTotalAmount
                                Else
                                    iSalesIncome += _IndInventoryDetail.ResidentSubTotalAmount
                                    _TotalTaxCollectedSeparately += _IndInventoryDetail.ResidentTaxAmount
                                End If

                            End If
                        End If

                        ' The first record for a customer stores the running iSalesIncome; later
                        ' records add that record's UnitOrderTotalAmount.
                        If Not _CustomerTotals.ContainsKey(oCustomer.EntityID) Then
                            _CustomerTotals.Add(oCustomer.EntityID, iSalesIncome)
                        Else
                            _CustomerTotals.Item(oCustomer.EntityID) += _IndInventoryDetail.UnitOrderTotalAmount
                        End If
                    Next
                Next
            End If

            ' Rows with zero units are hidden and add nothing to the report totals.
            If iUnits = 0 Then
                Me.Detail.Visible = False

            Else

                Me.Detail.Visible = True

                If Globals.GlobalSettings.UserOptions.HandheldEnable("") = False Then
                    For Each oAcct In _ProductAccountsNOFILT
                        ' Cost units cover every site, because _ProductAccountsNOFILT is not
                        ' filtered by customer; the ledger COGS below covers every site too and is
                        ' later scaled to the selected units.
                        iCostUnits += _AccountChanges.GetBalanceChangeByID(oAcct.AccountID, oAcct.IsDebitBalance)
                    Next

                    For Each oAcct In _FilteredCustProdSalesAccts
                        iSalesIncome += _AccountChanges.GetBalanceChangeByID(oAcct.AccountID, oAcct.IsDebitBalance)
                    Next

                End If


                ' Cost comes from one of three sources: average cost, last cost at the chosen
                ' location, or otherwise the COGS ledger accounts for each location.
                If _ShowAvgCost = True Then
                    If _Product.IsKit = True Then

                        Dim oKitProdList As New KitProductsList
                        Dim oProdList As New ProductList
                        oProdList.DBFind(True, ProductList.DBFindEnum.All, 0)
                        oKitProdList.DBFind(KitProductsList.DBFindEnum.ByKitID, _Product.ProductID)

                        ' A kit's cost is units × Σ(part cost × part qty). For example, 3 kits
                        ' each holding 2 parts at 150 and 1 part at 100 give 3×300 + 3×100 = 1200.
                        For Each oKitItem In oKitProdList
                            Dim oPart As Product
                            oPart = oProdList.Find(ProductList.FindEnum.ByProductID, oKitItem.PartProductID)
                            ' Average cost is taken as of the current time, not the report's
                            ' EndDate.
                            iCost += iUnits * (oPart.GetAverageCost(_ProductAccounts, _InventoryLocations, Now, True) * oKitItem.Qty)

                        Next

                    Else
                        iCost = _Product.GetAverageCost(_ProductAccounts, _InventoryLocations, Now, True) * iUnits

                    End If
                ElseIf _ShowLastCost = True Then
                    If _Product.IsKit = True Then
                        Dim oKitProdList As New KitProductsList
                        Dim oProdList As New ProductList
                        oKitProdList.DBFind(KitProductsList.DBFindEnum.ByKitID, _Product.ProductID)
                        oProdList.DBFind(True, ProductList.DBFindEnum.All, 0)
                        For Each oKitItem In oKitProdList
                            Dim oPart As Product
                            Dim oCustPart As InventoryProduct
                            oPart = oProdList.Find(ProductList.FindEnum.ByProductID, oKitItem.PartProductID)

                            oCustPart = CType(Globals.GlobalSettings.InventoryProducts.Item(_LastCostInventoryLocation.EntityID), InventoryProductList).Find(InventoryProductList.FindEnum.ByProductID, oPart.ProductID)

                            If oCustPart Is Nothing Then
                                Throw New Exception("Could not find inventory specific data for product " & oPart.OrderCode & " " & oPart.ShortDescription)
                            End If

                            ' Each part's last cost comes from the LastCostInventoryLocation list,
                            ' and a missing part stops the report with an exception.
                            iCost += (iUnits * (oCustPart.LastCost * oKitItem.Qty))
                        Next
                    Else
                        iCost = oCustProduct.LastCost * iUnits

                    End If

                Else
                    For Each oLocation In Me.InventoryLocations
                        ' Looks up this product's COGS account for each location; locations
                        ' without one add nothing.
                        oAcct = _COGSAccts.Find(AccountList.AccountType.EXPENSE_COGS, oLocation, Nothing, _Product.ProductID, 0, False)

                        If Not oAcct Is Nothing Then
                            iCost += _AccountChanges.GetBalanceChangeByID(oAcct.AccountID, oAcct.IsDebitBalance)
                        End If
                    Next

                    ' Scales the site-wide COGS to the selected units. For example, a cost of 600
                    ' over 15 cost units with 10 selected units gives 600×10/15 = 400.
                    If iCostUnits <> 0 And iUnits <> iCostUnits Then
                        iCost = CLng((iCost * iUnits) / iCostUnits)
                    End If

                End If
                lblQty.Text = iUnits
                lblSales.Text = MoneyFormatShort(iSalesIncome)
                lblCost.Text = MoneyFormatShort(iCost)
                ' Any nonzero sales counts as True, which guards the division. For example, cost
                ' 400 against sales 1000 shows "40.00%".
                If iSalesIncome Then
                    lblCOGS.Text = (iCost / iSalesIncome * 100).ToString("###.00") & "%"
                Else
                    lblCOGS.Text = ""
                End If

                _TotalSales += iSalesIncome
                _TotalCost += iCost

            End If
        End If
    End Sub
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each record loaded moves to the next product and narrows the filtered account lists to
        ' that product's quantity and sales account numbers.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False

            _Product = _ProductEnumerator.Current


            Dim sFilter As String
            sFilter = "SubAccountKey = " & _Product.ProductID & _
                " AND AccountNumber = " & AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES

            _FilteredProductAccounts.ActivateFilter(sFilter, "", DataViewRowState.CurrentRows)
            _ProductAccountsNOFILT.ActivateFilter(sFilter, "", DataViewRowState.CurrentRows)

            sFilter = "SubAccountKey = " & _Product.ProductID & _
                " AND AccountNumber = " & AccountList.AccountType.INCOME_CUSTOMERSITE_SALES

            _FilteredCustProdSalesAccts.ActivateFilter(sFilter, "", DataViewRowState.CurrentRows)

        Else
            eArgs.EOF = True
            ' Clearing _Product at the end keeps Detail_Format from running its calculations on a
            ' stale product.
            Me._Product = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        Dim iTotalSales As Integer = 0
        Dim oClist As New PriceListList
        Dim oCustomer As FinancialEntity
        Dim oCustomerDetail As CustomerDetail

        Dim bTaxanable As Boolean = False

        lblTotalSales.Text = MoneyFormatShort(_TotalSales)
        lblTotalCost.Text = MoneyFormatShort(_TotalCost)
        If _TotalSales Then
            lblTotalPercent.Text = (_TotalCost / _TotalSales * 100).ToString("###.00") & "%"
        Else
            lblTotalPercent.Text = ""
        End If

        ' The tax breakdown is built only in last-cost, handheld mode with fewer than two
        ' customers.
        If _ShowLastCost = True AndAlso (_Customers.Count < 2 AndAlso Globals.GlobalSettings.UserOptions.HandheldEnable("") = True) Then
            For Each oCustomer In _Customers
                oCustomerDetail = _CustomerDetails.Find(oCustomer.EntityID)

                oClist.DBFind(PriceListList.DBFindEnum.ByID, oCustomerDetail.PriceListID)
                If oClist.Count > 0 Then
                    Select Case oClist.Item(0).MarkupMethod
                        Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax, PriceList.MarkupMethodEnum.MarkonPercentageAndTax, PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax
                            ' Dividing by (1/r + 1) is the same as multiplying by r/(1+r), which
                            ' takes the tax share out of a total that includes tax. For example, r
                            ' = 0.1 on 110 gives 10.
                            iTotalSales += _CustomerTotals(oCustomer.EntityID) / ((1 / oCustomerDetail.TaxRatePercent) + 1)
                            bTaxanable = True
                        Case PriceList.MarkupMethodEnum.NoMarkup

                        Case PriceList.MarkupMethodEnum.MarkupPercentage

                        Case PriceList.MarkupMethodEnum.ManualWithCommissionTax
                            iTotalSales -= _TotalTaxCollectedSeparately
                            bTaxanable = True

                            lblSalesTaxHDR.Text = "Collected Sales Tax:"
                            lblGrossSalesTAXHDR.Text = "Gross Sales - Tax:"

                    End Select
                End If

            Next
            If bTaxanable Then
                lblGrossSalesTax.Text = MoneyFormat(_TotalSales)
                ' Gross sales is the report total minus iTotalSales, and the tax line shows
                ' iTotalSales with its sign reversed.
                lblGrossSales.Text = MoneyFormat(_TotalSales - iTotalSales)
                lblSalesTax.Text = MoneyFormat(-iTotalSales)

                lblGrossSalesTAXHDR.Visible = True
                lblGrossSalesTax.Visible = True
                lblSalesTax.Visible = True
                lblSalesTaxHDR.Visible = True
                lblGrossSales.Visible = True
                lblGrossSalesHDR.Visible = True
            Else

                lblGrossSalesTAXHDR.Visible = False
                lblGrossSalesTax.Visible = False
                lblSalesTax.Visible = False
                lblSalesTaxHDR.Visible = False
                lblGrossSales.Visible = False
                lblGrossSalesHDR.Visible = False

            End If
        End If

        ' Reset after printing so that running the report again starts its totals from zero.
        _TotalSales = 0
        _TotalCost = 0
    End Sub
End Class
