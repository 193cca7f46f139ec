' Builds a commission report with one row per customer, or, in product mode, one row per product
' for a single customer. Setting Customers and Products creates the enumerators that FetchData
' advances, one row at a time. ReportStart sets up the subtitle and columns, and in product mode
' it loads that customer's invoice details once. Detail_Format then gets a DetailData for the
' current row through GetTotalsForProduct or GetTotalsForCustomer, writes it to the text boxes and
' passes visible rows to StoreTotals. All of these share the current customer, its price data and
' the inventory detail lists held in fields, so Customers must be assigned before IsProductsReport
' is set to True.
Imports GrapeCity.ActiveReports
Imports libLockdown

Partial Public Class rptINVSalesCommissionReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Footer text boxes for the four web tax sums and the labels beside them; WithEvents lets this
    ''' partial class handle their events.
    ''' </summary>
    Private WithEvents sumWebTax4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sumWebTax3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sumWebTax2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sumWebTax1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents sumWebTaxCollected As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents sumFacilityTaxCollected As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Assigning a list restarts customer enumeration from its first item and bulk-loads
    ''' _CustomerDetails for every entity ID in the list.
    ''' </summary>
    Public Property Customers As libLockdown.FinancialEntityList
        Get
            Return _Customers
        End Get
        Set(value As libLockdown.FinancialEntityList)
            _Customers = value
            _CustomerEnumerator = _Customers.GetEnumerator
            _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityIDList, _Customers.BuildEntityIDListString)
        End Set
    End Property

    ''' <summary>
    ''' The enumerator created here is consumed by FetchProductsData, one product per detail row.
    ''' </summary>
    Public Property Products As libLockdown.ProductList
        Get
            Return _Products
        End Get
        Set(value As libLockdown.ProductList)
            _Products = value
            _ProductEnumerator = _Products.GetLockedEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Swaps the product columns (code, product, quantity) against the customer name column. In
    ''' product mode the report covers only the first customer, so its price data is loaded here;
    ''' this needs Customers assigned and non-empty beforehand.
    ''' </summary>
    Public Property IsProductsReport As Boolean
        Get
            Return _IsProductsReport
        End Get
        Set(value As Boolean)
            _IsProductsReport = value
            lblCode.Visible = _IsProductsReport
            txtCode.Visible = _IsProductsReport
            lblProduct.Visible = _IsProductsReport
            txtProduct.Visible = _IsProductsReport
            lblQty.Visible = _IsProductsReport
            txtQty.Visible = _IsProductsReport
            lblCustomerName.Visible = Not _IsProductsReport
            txtCustomerName.Visible = Not _IsProductsReport
            If _IsProductsReport Then
                _Customer = Customers(0)
                GetCustomerInfo()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same text goes to the first-page title, the per-page title and the document name; the
    ''' getter reads only lblTitle.
    ''' </summary>
    Public Property Title As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
            lblTitlePerPage.Text = value
            Me.Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a three-line subtitle in product mode, or two lines otherwise: the customer
    ''' description, "All Products by Code" in product mode only, and the date range as MM/dd/yyyy
    ''' to MM/dd/yyyy.
    ''' </summary>
    Private Sub FormatSubtitle()
        Dim SubText As String

        ' A single customer always shows its own name, even when AllCustomers is set; the flag
        ' only chooses between the two wording options for several customers.
        If Customers.Count = 1 Then
            SubText = Customers.Item(0).Name
        Else
            If AllCustomers Then
                SubText = "All Customers"
            Else
                SubText = "Multiple Customers"
            End If
        End If

        If IsProductsReport Then SubText = SubText & vbCrLf & "All Products by Code"
        SubText = SubText & vbCrLf & StartDate.ToString("MM/dd/yyyy") & " to " & EndDate.ToString("MM/dd/yyyy")

        lblSubTitle.Text = SubText

    End Sub

    ''' <summary>
    ''' Runs once before any rows. Product mode loads inventory details here because the customer
    ''' never changes; customer mode reloads them for each row in Detail_Format.
    ''' </summary>
    Private Sub rptINVSalesCommissionReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        FormatSubtitle()
        CheckForNeededColumns()
        MoveColumnsAsNeeded()
        If IsProductsReport Then GetInventoryDetails()

    End Sub

    ''' <summary>
    ''' Loads the detail record, price list and product prices for _Customer. The price list is the
    ''' first match for the detail's PriceListID, or Nothing when none is found.
    ''' </summary>
    Private Sub GetCustomerInfo()
        _CustomerDetail = _Customer.GetCustomerDetail

        Dim ColPriceLists As New PriceListList
        ColPriceLists.DBFind(PriceListList.DBFindEnum.ByID, _CustomerDetail.PriceListID)
        If ColPriceLists.Count > 0 Then
            _PriceList = ColPriceLists.Item(0)
        Else
            _PriceList = Nothing
        End If

        ' A new list for each customer keeps the previous customer's prices out of the current
        ' one.
        _CustomerProductPrices = Nothing
        _CustomerProductPrices = New ProductPriceList
        _CustomerProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _CustomerDetail.PriceListID)

    End Sub

    ''' <summary>
    ''' Each call either supplies the next row (EOF = False) or ends the report (EOF = True),
    ''' depending on the mode.
    ''' </summary>
    Private Sub rptINVSalesCommissionReport_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If IsProductsReport Then
            FetchProductsData(eArgs)
        Else
            FetchCustomerData(eArgs)
        End If

    End Sub

    ''' <summary>
    ''' When enumeration ends, _Product becomes Nothing and no further Detail_Format runs for it.
    ''' </summary>
    Private Sub FetchProductsData(ByRef eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs)

        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Advancing to a customer also reloads its price data, so GetTotalsForCustomer always works
    ''' from the row's own customer.
    ''' </summary>
    Private Sub FetchCustomerData(ByRef eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs)

        If _CustomerEnumerator.MoveNext Then
            eArgs.EOF = False
            _Customer = _CustomerEnumerator.Current
            GetCustomerInfo()
        Else
            eArgs.EOF = True
            _Customer = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Fills two detail lists for _Customer over StartDate to EndDate: one from posted invoices of
    ''' the NoCollect kind and one from the OnlyCollect kind. Details from every non-voided
    ''' transaction are gathered into the same list.
    ''' </summary>
    Private Sub GetInventoryDetails()

        ' New lists on each call keep one customer's details out of the next customer's row in
        ' customer mode.
        _CustomerInventoryDetailsCollect = New InventoryDetailList
        _CustomerInventoryDetailsNoCollect = New InventoryDetailList

        Dim ColTransNoCollect As New TransactionList
        ColTransNoCollect.DBFind(False, TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, _Customer.EntityID, 0, StartDate, EndDate)
        Dim ColTransCollect As New TransactionList
        ColTransCollect.DBFind(False, TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, _Customer.EntityID, 0, StartDate, EndDate)

        Dim Count As Integer = 0
        For Each Trans As Transaction In ColTransNoCollect
            If Not Trans.IsVoided Then
                _CustomerInventoryDetailsNoCollect.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
                ' Count holds the list size after the previous transaction, so an unchanged size
                ' means this find added nothing, and it is repeated once. For example, if the list
                ' holds 3 details and the first find leaves it at 3, the second find runs; if that
                ' adds 2, Count becomes 5.
                If _CustomerInventoryDetailsNoCollect.Count = Count Then _CustomerInventoryDetailsNoCollect.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
                Count = _CustomerInventoryDetailsNoCollect.Count
            End If
        Next

        Count = 0
        For Each Trans As Transaction In ColTransCollect
            If Not Trans.IsVoided Then
                _CustomerInventoryDetailsCollect.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
                ' Same retry rule as the NoCollect loop above, with Count reset to 0 for this
                ' list.
                If _CustomerInventoryDetailsCollect.Count = Count Then _CustomerInventoryDetailsCollect.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
                Count = _CustomerInventoryDetailsCollect.Count
            End If
        Next

    End Sub

    ''' <summary>
    ''' Combines four sources for one product into a single DetailData: resident (NoCollect) and
    ''' nonresident (Collect) retail lines of Type 5, then wholesale lines of Type 4 from both
    ''' lists. In product mode an exception becomes an ERROR text in Message. In customer mode it is
    ''' rethrown so that GetTotalsForCustomer reports it.
    ''' </summary>
    Private Function GetTotalsForProduct(ByRef Message As String, ProductID As Integer, Price As ProductPrice) As DetailData
        Dim D As New DetailData
        Try

            D.CustomerName = _Customer.Name

            ' In product mode the caller passes Nothing, so the price comes from the customer's
            ' product prices by product ID.
            If Price Is Nothing Then Price = _CustomerProductPrices.Find(ProductPriceList.FindEnum.ByProductID, ProductID)

            Dim totalsales As Long
            Dim ProductsSold As Long
            Dim totalTax1 As Integer
            Dim totalTax2 As Integer
            Dim totaltax3 As Integer
            Dim totaltax4 As Integer
            Dim totalTaxable As Long
            Dim totalTaxExempt As Long

            Dim taxableUnrounded As Double
            Dim tax1Unrounded As Double
            Dim tax2Unrounded As Double
            Dim tax3Unrounded As Double
            Dim tax4Unrounded As Double

            '********GET THE RESIDENT DATA****************
            If _PriceList.IsTaxable Then
                ' With a taxable price list, stored totals are used and each unrounded value
                ' equals its rounded total. Otherwise the tax is worked out per product from Price
                ' and _CustomerDetail, which also fills the separate unrounded doubles.
                _CustomerInventoryDetailsNoCollect.GetResidentTotals("ProductID = " & ProductID & " AND Type = 5", totalsales, 0, 0, ProductsSold, True, totalTax1, totalTax2, totaltax3, totaltax4, 0, 0, False, True, totalTaxable, totalTaxExempt)
                taxableUnrounded = totalTaxable
                tax1Unrounded = totalTax1
                tax2Unrounded = totalTax2
                tax3Unrounded = totaltax3
                tax4Unrounded = totaltax4
            Else
                _CustomerInventoryDetailsNoCollect.GetResidentTotalsPerProductCalculateTax("ProductID = " & ProductID & " AND Type = 5", totalsales, ProductsSold, totalTax1, totalTax2, totaltax3, totaltax4, totalTaxable, totalTaxExempt, Price, False, _CustomerDetail, taxableUnrounded, tax1Unrounded, tax2Unrounded, tax3Unrounded, tax4Unrounded)
            End If

            ' Each tax is kept only if the product is flagged for that tax or the whole price list
            ' is taxable; otherwise it is zeroed even when the totals call returned an amount.
            If Price.IsTaxable OrElse _PriceList.IsTaxable Then
                D.Tax1Collected = totalTax1
                D.Tax1CollectedUnrounded = tax1Unrounded
            Else
                D.Tax1Collected = 0
                D.Tax1CollectedUnrounded = 0
            End If
            If Price.IsTaxable2 OrElse _PriceList.IsTaxable Then
                D.Tax2Collected = totalTax2
                D.Tax2CollectedUnrounded = tax2Unrounded
            Else
                D.Tax2Collected = 0
                D.Tax2CollectedUnrounded = 0
            End If
            If Price.IsTaxable3 OrElse _PriceList.IsTaxable Then
                D.Tax3Collected = totaltax3
                D.Tax3CollectedUnrounded = tax3Unrounded
            Else
                D.Tax3Collected = 0
                D.Tax3CollectedUnrounded = 0
            End If
            If Price.IsTaxable4 OrElse _PriceList.IsTaxable Then
                D.Tax4Collected = totaltax4
                D.Tax4CollectedUnrounded = tax4Unrounded
            Else
                D.Tax4Collected = 0
                D.Tax4CollectedUnrounded = 0
            End If

            ' When nothing applies tax, all resident sales count as exempt, using totalTaxExempt
            ' if non-zero and otherwise the taxable total. For example, taxable 1500 and exempt 0
            ' give TaxExempt 1500 and TaxableSales 0.
            If Not Price.IsTaxable AndAlso Not Price.IsTaxable2 AndAlso Not Price.IsTaxable3 AndAlso Not Price.IsTaxable4 AndAlso Not _PriceList.IsTaxable Then
                D.TaxableSales = 0
                If totalTaxExempt <> 0 Then
                    D.TaxExempt = totalTaxExempt
                Else
                    D.TaxExempt = totalTaxable
                End If
            Else
                D.TaxExempt = totalTaxExempt
                D.TaxableSales = totalTaxable
            End If
            D.ProductQty = ProductsSold
            ' With a taxable price list, the total is rebuilt from its parts. For example, taxable
            ' 1000, tax1 60, other taxes 0 and exempt 200 give 1260. Otherwise totalsales from the
            ' call is used.
            If _PriceList.IsTaxable Then
                D.TotalSales = totalTaxable + totalTax1 + totalTax2 + totaltax3 + totaltax4 + totalTaxExempt
            Else
                D.TotalSales = totalsales
            End If
            ' The commission exemption is per unit. For example, 10 units at ExemptAmount 25 with
            ' taxable 1000 and exempt 200 give CommissionExempt 250 and Commissionable 950.
            D.CommissionExempt = ProductsSold * Price.ExemptAmount
            D.Commissionable = totalTaxable + totalTaxExempt - (ProductsSold * Price.ExemptAmount)
            D.CommissionableUnrounded = taxableUnrounded + totalTaxExempt - (ProductsSold * Price.ExemptAmount)
            D.TaxableSalesUnrounded = taxableUnrounded

            '*********** THEN THE NONRESIDENT DATA******************
            If _PriceList.IsTaxable Then
                ' The nonresident pass reuses the same locals, overwriting the resident figures
                ' already stored in D, and adds its results to D with +=. It passes True where the
                ' resident call passed False.
                _CustomerInventoryDetailsCollect.GetResidentTotals("ProductID = " & ProductID & " AND Type = 5", totalsales, 0, 0, ProductsSold, True, totalTax1, totalTax2, totaltax3, totaltax4, 0, 0, False, True, totalTaxable, totalTaxExempt)
                taxableUnrounded = totalTaxable
                tax1Unrounded = totalTax1
                tax2Unrounded = totalTax2
                tax3Unrounded = totaltax3
                tax4Unrounded = totaltax4
            Else
                _CustomerInventoryDetailsCollect.GetResidentTotalsPerProductCalculateTax("ProductID = " & ProductID & " AND Type = 5", totalsales, ProductsSold, totalTax1, totalTax2, totaltax3, totaltax4, totalTaxable, totalTaxExempt, Price, True, _CustomerDetail, taxableUnrounded, tax1Unrounded, tax2Unrounded, tax3Unrounded, tax4Unrounded)
            End If

            ' Nonresident taxes use the product's web tax flags rather than the resident ones,
            ' again overridden by a taxable price list.
            If Price.WebTaxable OrElse _PriceList.IsTaxable Then
                D.WebTax1Collected = totalTax1
                D.WebTax1CollectedUnrounded = tax1Unrounded
            Else
                D.WebTax1Collected = 0
                D.WebTax1CollectedUnrounded = 0
            End If
            If Price.WebTaxable2 OrElse _PriceList.IsTaxable Then
                D.WebTax2Collected = totalTax2
                D.WebTax2CollectedUnrounded = tax2Unrounded
            Else
                D.WebTax2Collected = 0
                D.WebTax2CollectedUnrounded = 0
            End If
            If Price.WebTaxable3 OrElse _PriceList.IsTaxable Then
                D.WebTax3Collected = totaltax3
                D.WebTax3CollectedUnrounded = tax3Unrounded
            Else
                D.WebTax3Collected = 0
                D.WebTax3CollectedUnrounded = 0
            End If
            If Price.WebTaxable4 OrElse _PriceList.IsTaxable Then
                D.WebTax4Collected = totaltax4
                D.WebTax4CollectedUnrounded = tax4Unrounded
            Else
                D.WebTax4Collected = 0
                D.WebTax4CollectedUnrounded = 0
            End If

            ' Same exempt fallback as the resident pass, but it adds to D's existing values.
            If Not Price.WebTaxable AndAlso Not _PriceList.IsTaxable AndAlso Not Price.WebTaxable2 AndAlso Not Price.WebTaxable3 AndAlso Not Price.WebTaxable4 Then
                If totalTaxExempt <> 0 Then
                    D.TaxExempt += totalTaxExempt
                Else
                    D.TaxExempt += totalTaxable
                End If
            Else
                D.TaxExempt += totalTaxExempt
                D.TaxableSales += totalTaxable
            End If
            D.ProductQty += ProductsSold
            If _PriceList.IsTaxable Then
                D.TotalSales += totalTaxable + totalTax1 + totalTax2 + totaltax3 + totaltax4 + totalTaxExempt
            Else
                D.TotalSales += totalsales
            End If
            D.CommissionExempt += (ProductsSold * Price.ExemptAmount)
            D.Commissionable += totalTaxable + totalTaxExempt - (ProductsSold * Price.ExemptAmount)
            D.CommissionableUnrounded += taxableUnrounded + totalTaxExempt - (ProductsSold * Price.ExemptAmount)
            D.TaxableSalesUnrounded += taxableUnrounded

            ' Wholesale amounts are counted entirely as tax-exempt and as total sales;
            ' totalTaxExempt and ProductsSold now hold the wholesale amount and quantity. The
            ' per-unit commission exemption applies here too.
            _CustomerInventoryDetailsNoCollect.GetWholesaleTotals("ProductID = " & ProductID & " AND Type = 4", totalTaxExempt, 0, 0, ProductsSold, True, 0, 0, False)
            D.ProductQty += ProductsSold
            D.TaxExempt += totalTaxExempt
            D.TotalSales += totalTaxExempt
            D.CommissionExempt += (ProductsSold * Price.ExemptAmount)
            D.Commissionable += (totalTaxExempt - (ProductsSold * Price.ExemptAmount))
            D.CommissionableUnrounded += (totalTaxExempt - (ProductsSold * Price.ExemptAmount))

            ' The same wholesale step for the Collect list.
            _CustomerInventoryDetailsCollect.GetWholesaleTotals("ProductID = " & ProductID & " AND Type = 4", totalTaxExempt, 0, 0, ProductsSold, True, 0, 0, False)
            D.ProductQty += ProductsSold
            D.TaxExempt += totalTaxExempt
            D.TotalSales += totalTaxExempt
            D.CommissionExempt += (ProductsSold * Price.ExemptAmount)
            D.Commissionable += (totalTaxExempt - (ProductsSold * Price.ExemptAmount))
            D.CommissionableUnrounded += (totalTaxExempt - (ProductsSold * Price.ExemptAmount))


        Catch ex As Exception
            ' In product mode the error becomes the row's message. In customer mode it propagates
            ' to GetTotalsForCustomer, which stops at the first failing product.
            If IsProductsReport Then
                Message = "ERROR " & ex.Message
            Else
                Throw ex
            End If
        End Try

        ' D is returned even after an error, holding whatever was added before the failure;
        ' Detail_Format zeroes it when Message is set.
        Return D

    End Function

    ''' <summary>
    ''' Sums the product totals for every price in the customer's price list, so only products
    ''' priced for this customer are counted. Quantities are not summed, and the customer row does
    ''' not display them.
    ''' </summary>
    Private Function GetTotalsForCustomer(ByRef Message As String) As DetailData
        Dim D As New DetailData
        Try

            D.CustomerName = _Customer.Name

            For Each Price As ProductPrice In _CustomerProductPrices

                Dim dD As DetailData = GetTotalsForProduct(Message, Price.ProductID, Price)

                D.TaxableSales += dD.TaxableSales
                D.Tax1Collected += dD.Tax1Collected
                D.Tax2Collected += dD.Tax2Collected
                D.Tax3Collected += dD.Tax3Collected
                D.Tax4Collected += dD.Tax4Collected

                D.Tax1CollectedUnrounded += dD.Tax1CollectedUnrounded
                D.Tax2CollectedUnrounded += dD.Tax2CollectedUnrounded
                D.Tax3CollectedUnrounded += dD.Tax3CollectedUnrounded
                D.Tax4CollectedUnrounded += dD.Tax4CollectedUnrounded

                D.WebTax1Collected += dD.WebTax1Collected
                D.WebTax2Collected += dD.WebTax2Collected
                D.WebTax3Collected += dD.WebTax3Collected
                D.WebTax4Collected += dD.WebTax4Collected

                D.WebTax1CollectedUnrounded += dD.WebTax1CollectedUnrounded
                D.WebTax2CollectedUnrounded += dD.WebTax2CollectedUnrounded
                D.WebTax3CollectedUnrounded += dD.WebTax3CollectedUnrounded
                D.WebTax4CollectedUnrounded += dD.WebTax4CollectedUnrounded

                D.TotalSales += dD.TotalSales
                D.TaxExempt += dD.TaxExempt
                D.CommissionExempt += dD.CommissionExempt
                D.Commissionable += dD.Commissionable
                D.TaxableSalesUnrounded += dD.TaxableSalesUnrounded
                D.CommissionableUnrounded += dD.CommissionableUnrounded

            Next

            ' Commission is the commissionable total times the customer's rate. The rounded figure
            ' goes through MoneyRounding, and the unrounded figure keeps the raw product.
            D.CommissionCollected = MoneyRounding(D.Commissionable * _CustomerDetail.CommissionRatePercent)
            D.CommissionCollectedUnrounded = D.CommissionableUnrounded * _CustomerDetail.CommissionRatePercent

        Catch ex As Exception
            ' Any error, including one rethrown from a product, leaves partial totals in D and
            ' sets Message.
            Message = "ERROR " & ex.Message
        End Try

        Return D

    End Function

    ''' <summary>
    ''' Formats one detail row from the current _Product or _Customer, hides product rows without
    ''' sales, shows an error text in place of the name when totals failed, and feeds visible rows
    ''' into the running totals.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        Dim Message As String = ""
        Dim D As DetailData

        Dim Show As Boolean = True

        If IsProductsReport Then
            D = GetTotalsForProduct(Message, _Product.ProductID, Nothing)
        Else
            ' Reloads the inventory lists for the customer set by FetchCustomerData, because
            ' GetTotalsForProduct reads them.
            GetInventoryDetails()
            D = GetTotalsForCustomer(Message)
        End If

        ' Show is decided here, before the error branch below zeroes D.
        If D.TotalSales = 0 AndAlso IsProductsReport Then
            Show = False
        End If

        If Message.Length > 0 Then
            If IsProductsReport Then
                txtCode.Text = _Product.OrderCode
                txtProduct.Text = Message
                txtQty.Text = "0"
            Else
                txtCustomerName.Text = Message
            End If
            ' Zeroing every amount means a failed row displays and stores zeros rather than
            ' partial totals.
            D.TaxableSales = 0
            D.Tax1Collected = 0
            D.Tax2Collected = 0
            D.Tax3Collected = 0
            D.Tax4Collected = 0

            D.Tax1CollectedUnrounded = 0
            D.Tax2CollectedUnrounded = 0
            D.Tax3CollectedUnrounded = 0
            D.Tax4CollectedUnrounded = 0

            D.WebTax1Collected = 0
            D.WebTax2Collected = 0
            D.WebTax3Collected = 0
            D.WebTax4Collected = 0

            D.WebTax1CollectedUnrounded = 0
            D.WebTax2CollectedUnrounded = 0
            D.WebTax3CollectedUnrounded = 0
            D.WebTax4CollectedUnrounded = 0

            D.TaxExempt = 0
            D.TotalSales = 0
            D.CommissionExempt = 0
            D.Commissionable = 0
            D.TaxableSalesUnrounded = 0
            D.CommissionableUnrounded = 0
            D.CommissionCollected = 0
            D.CommissionCollectedUnrounded = 0

        Else
            If IsProductsReport Then
                txtCode.Text = _Product.OrderCode
                txtProduct.Text = _Product.ShortDescription
                ' ProductQty is converted implicitly to text for the quantity box.
                txtQty.Text = D.ProductQty
            Else
                txtCustomerName.Text = D.CustomerName
            End If
        End If

        Detail.Visible = Show

        ' Product rows show the rounded tax figures. Customer rows show the summed unrounded
        ' doubles converted with CLng, which rounds halves to even: 1234.5 becomes 1234 and 1235.5
        ' becomes 1236.
        If Show Then
            If IsProductsReport Then
                txtTaxable.Text = MoneyFormatShort(D.TaxableSales)
                txtTax1.Text = MoneyFormatShort(D.Tax1Collected)
                txtTax2.Text = MoneyFormatShort(D.Tax2Collected)
                txtTax3.Text = MoneyFormatShort(D.Tax3Collected)
                txtTax4.Text = MoneyFormatShort(D.Tax4Collected)
                txtWebTax1.Text = MoneyFormatShort(D.WebTax1Collected)
                txtWebTax2.Text = MoneyFormatShort(D.WebTax2Collected)
                txtWebTax3.Text = MoneyFormatShort(D.WebTax3Collected)
                txtWebTax4.Text = MoneyFormatShort(D.WebTax4Collected)
            Else
                txtTaxable.Text = MoneyFormatShort(CLng(D.TaxableSalesUnrounded))
                txtTax1.Text = MoneyFormatShort(CLng(D.Tax1CollectedUnrounded))
                txtTax2.Text = MoneyFormatShort(CLng(D.Tax2CollectedUnrounded))
                txtTax3.Text = MoneyFormatShort(CLng(D.Tax3CollectedUnrounded))
                txtTax4.Text = MoneyFormatShort(CLng(D.Tax4CollectedUnrounded))
                txtWebTax1.Text = MoneyFormatShort(CLng(D.WebTax1CollectedUnrounded))
                txtWebTax2.Text = MoneyFormatShort(CLng(D.WebTax2CollectedUnrounded))
                txtWebTax3.Text = MoneyFormatShort(CLng(D.WebTax3CollectedUnrounded))
                txtWebTax4.Text = MoneyFormatShort(CLng(D.WebTax4CollectedUnrounded))
            End If
            txtTotal.Text = MoneyFormatShort(D.TotalSales)
            txtTaxExempt.Text = MoneyFormatShort(D.TaxExempt)
            txtCommissionExempt.Text = MoneyFormatShort(D.CommissionExempt)

            ' Only visible rows reach StoreTotals, so hidden zero-sales products add nothing to
            ' the totals.
            StoreTotals(D)

            ' The shade flips only on shown rows, so hidden rows do not break the alternating
            ' background.
            If _Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade

        End If

    End Sub

End Class
