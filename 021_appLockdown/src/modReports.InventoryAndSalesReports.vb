' Builds the inventory, sales and invoice reports by loading data lists, setting them on a new
' report object and passing it to ShowTitled with a title and a subtitle. Product lists always
' come from GetInventoryProductList, which loads every product and then applies a row filter and
' sort order chosen by the list type and sort order. Customer invoices come from CustomerInvoices,
' which loads a whole period and then narrows it to the chosen customers. Subtitles are composed
' by CustomersTitle, SalesSubTitle and DisplayInventoryListType. RunCOGSReport and
' RunInvoicesReport take the report as Object, so several report classes share one loading
' routine.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The inventory and sales reports of the inventory report screens: products chosen by list
''' type and order, sales of the chosen customers in the period.
''' </summary>
Partial Module modReports

#Region "Helpers"

    ''' <summary>The products of a list type (active, inactive, kits ...) in the given order.</summary>
    Public Function GetInventoryProductList(ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal InventoryLocations As FinancialEntityList) As ProductList
        ' Every product is loaded first, and the list type and sort order below are applied
        ' afterwards as a view over those rows rather than as separate queries.
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        ' Stays empty for AllProducts and for any value that no Case names, so those list types
        ' get no row filter.
        Dim Filter As String = ""
        Select Case List
            Case InventoryListType.ActiveProducts : Filter = "IsActive = 1"
            Case InventoryListType.InactiveProducts : Filter = "IsActive = 0"
            Case InventoryListType.AllNonKitProducts : Filter = "IsKit = 0"
            Case InventoryListType.AllActiveNonKitProducts : Filter = "IsKit = 0 AND IsActive = 1"
            Case InventoryListType.AllInactiveNonKitProducts : Filter = "IsKit = 0 AND IsActive = 0"
            Case InventoryListType.AllActiveKitProducts : Filter = "IsKit = 1 AND IsActive = 1"
            Case InventoryListType.AllInactiveKitProducts : Filter = "IsKit = 1 AND IsActive = 0"
            Case InventoryListType.AllKitProducts : Filter = "IsKit = 1"
            ' The test is "not zero" rather than "above zero", so products with a negative
            ' quantity on hand are listed as well.
            Case InventoryListType.OnHand : Filter = "QtyOnHand <> 0"
        End Select
        ' Maps the sort order to a sort expression. ByCode and its alias Product both fall to Case
        ' Else and sort by OrderCode. The two bin-location orders sort the same way as
        ' ByStockLocation, so this list alone does not separate them. For example, ByProductGroup
        ' sorts by GroupID and then by OrderCode within each group.
        Dim Order As String
        Select Case Sort
            Case InventorySortOrder.ByDescription : Order = "ShortDescription ASC"
            Case InventorySortOrder.ByStockLocation, InventorySortOrder.ByBinLocation, InventorySortOrder.BinLocationsOnly : Order = "StockLocation ASC, OrderCode ASC"
            Case InventorySortOrder.ByProductGroup : Order = "GroupID ASC, OrderCode ASC"
            Case Else : Order = "OrderCode ASC"
        End Select
        ' The filter, the sort and the row state are applied in one call, so the caller gets the
        ' list already narrowed and ordered.
        Products.ActivateFilter(Filter, Order, DataViewRowState.CurrentRows)
        Return Products
    End Function

    Public Function DisplayInventorySort(ByVal Sort As InventorySortOrder) As String
        ' The array is indexed by the enum value, so its names must stay in the same order as
        ' InventorySortOrder's members from ByCode (0) to BinLocationsOnly (5). For example,
        ' ByProductGroup is 3, which gives "Product Group". A new member needs a name at its
        ' index, or this lookup goes out of bounds.
        Return {"Code", "Description", "Stock Location", "Product Group", "Bin Location", "Bin Locations Only"}(Sort)
    End Function

    ''' <summary>"All Products", "Active Kit Products" ... , for one inventory location when one is given.</summary>
    Public Function DisplayInventoryListType(Optional ByVal Location As FinancialEntity = Nothing, Optional ByVal List As InventoryListType = InventoryListType.AllProducts) As String
        ' Index 0 is an empty string because InventoryListType starts at 1, so each name sits at
        ' its enum value. For example, OnHand is 10, which gives "Products On Hand".
        Dim Names As String() = {"", "All Products", "Active Products", "Inactive Products", "All Non-Kit Products", "Active Non-Kit Products", "Inactive Non-Kit Products", "Active Kit Products", "Inactive Kit Products", "All Kit Products", "Products On Hand"}
        ' With a location, the result reads, for example, "Active Products at " followed by the
        ' location's DisplayName. With no location, the name is returned on its own.
        Return Names(List) & If(Location Is Nothing, "", " at " & Location.DisplayName)
    End Function

    ''' <summary>One to five customers by name, "Multiple Customers" or "All Customers".</summary>
    Private Function CustomersTitle(ByVal Customers As FinancialEntityList) As String
        ' Nothing and an empty list both count as all customers, which matches CustomerInvoices
        ' leaving the invoices unfiltered in the same cases.
        If Customers Is Nothing OrElse Customers.Count = 0 Then Return "All Customers"
        ' Six or more customers give "Multiple Customers". One to five are joined by ", " using
        ' each entity's ToString.
        If Customers.Count > 5 Then Return "Multiple Customers"
        Dim Names As New List(Of String)
        For Each Customer As FinancialEntity In Customers
            Names.Add(Customer.ToString)
        Next
        Return String.Join(", ", Names)
    End Function

    Private Function InventoryLocationsAll() As FinancialEntityList
        Dim Locations As New FinancialEntityList
        ' Loads the entities of the Inventory entity group. The sales reports use this to cover
        ' every inventory location, whatever the caller picked.
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
        Return Locations
    End Function

    ''' <summary>The posted invoices (or invoice credits) of the customers in the period.</summary>
    Private Function CustomerInvoices(ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal Credits As Boolean = False) As TransactionList
        Dim Invoices As New TransactionList
        ' Loads every posted invoice in the period for all customers, or every invoice credit when
        ' Credits is True. Customer selection happens afterwards as a filter.
        Invoices.DBFind(True, If(Credits, TransactionList.DBFindEnum.CustomerInvoiceCredits, TransactionList.DBFindEnum.CustomerInvoicesAllPosted), 0, 0, StartDate, EndDate, -1, -1, Nothing)
        ' The filter and the DatePosted sort are applied only when customers were given. A Nothing
        ' or empty list leaves every customer's invoices in the order they were loaded.
        If Customers IsNot Nothing AndAlso Customers.Count > 0 Then Invoices.ActivateFilter("PrimaryEntityID IN " & Customers.BuildEntityIDListString, "DatePosted ASC", DataViewRowState.CurrentRows)
        Return Invoices
    End Function

    Private Function SalesSubTitle(ByVal Customers As FinancialEntityList, ByVal Sort As InventorySortOrder, ByVal StartDate As Date, ByVal EndDate As Date) As String
        ' Produces, for example, "All Customers Products by Code " followed by the start and end
        ' dates as short dates, joined by " to ".
        Return CustomersTitle(Customers) & " Products by " & DisplayInventorySort(Sort) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString
    End Function

#End Region

#Region "Product sales"

    Public Sub RunProductSalesQtyOnlyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder)
        ' All inventory locations are used here, not a location chosen by the caller.
        Dim Locations As FinancialEntityList = InventoryLocationsAll()
        ' ProductSalesOnlyQty is the only thing set here that marks this run as the quantity-only
        ' form of the product sales report.
        Dim Report As New rptINVProductSales With {.StartDate = StartDate, .EndDate = EndDate, .Customer = Customers, .InventoryLocations = Locations, .ProductSalesOnlyQty = True}
        Report.Products = GetInventoryProductList(List, Sort, Locations)
        ShowTitled(Destination, Report, "Product Sales Quantities", SalesSubTitle(Customers, Sort, StartDate, EndDate))
    End Sub

    ''' <summary>Sales and profit by product, at the average cost or the last cost, at resident prices or sale prices.</summary>
    Public Sub RunProductSalesProfitReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal ShowAvgCost As Boolean, ByVal ShowResidentPrice As Boolean)
        Dim Locations As FinancialEntityList = InventoryLocationsAll()
        Dim Report As New rptINVProductSaleProfit With {.StartDate = StartDate, .EndDate = EndDate, .InventoryLocations = Locations, .ShowAvgCost = ShowAvgCost, .ShowResidentPrice = ShowResidentPrice}
        ' This report takes its customers through SetCustomer rather than through a property
        ' assignment as the other sales reports do.
        Report.SetCustomer(Customers)
        Report.Products = GetInventoryProductList(List, Sort, Locations)
        ShowTitled(Destination, Report, "Product Sales Profit", SalesSubTitle(Customers, Sort, StartDate, EndDate))
    End Sub

    ''' <summary>Cost of goods sold by product, at the last cost and/or the average cost.</summary>
    Public Sub RunProductSalesCOGSReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal ShowLastCost As Boolean, ByVal ShowAvgCost As Boolean)
        ' This report and the Alt report below differ only in the report class passed, so every
        ' setting they share lives in RunCOGSReport.
        RunCOGSReport(Destination, New rptINVProductSalesCOGS, Customers, StartDate, EndDate, List, Sort, ShowLastCost, ShowAvgCost)
    End Sub

    Public Sub RunProductSalesCOGSAltReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal ShowLastCost As Boolean, ByVal ShowAvgCost As Boolean)
        RunCOGSReport(Destination, New rptINVProductSalesCOGSAlt, Customers, StartDate, EndDate, List, Sort, ShowLastCost, ShowAvgCost)
    End Sub

    ''' <summary>
    ''' Report is typed Object, so the property assignments below are resolved at run time. Any
    ''' report class passed here must have every property set below, or the run fails at the first
    ''' one it lacks.
    ''' </summary>
    Private Sub RunCOGSReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Report As Object, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal ShowLastCost As Boolean, ByVal ShowAvgCost As Boolean)
        Dim Locations As FinancialEntityList = InventoryLocationsAll()
        Report.StartDate = StartDate
        Report.EndDate = EndDate
        Report.Customer = Customers
        Report.InventoryLocations = Locations
        ' The first inventory location supplies the last cost. When there are no locations,
        ' LastCostInventoryLocation keeps whatever default the report gives it.
        If Locations.Count > 0 Then Report.LastCostInventoryLocation = Locations(0)
        Report.ShowLastCost = ShowLastCost
        Report.ShowAvgCost = ShowAvgCost
        Report.Products = GetInventoryProductList(List, Sort, Locations)
        ShowTitled(Destination, Report, "Product Sales Cost of Goods Sold", SalesSubTitle(Customers, Sort, StartDate, EndDate))
    End Sub

    ''' <summary>The commission on each product that one customer sold.</summary>
    Public Sub RunProductCommissionReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customer As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder)
        ' Customer must not be Nothing, because its DisplayName is read for the subtitle.
        Dim Report As New rptINVProductSaleCommission With {.Customer = Customer, .StartDate = StartDate, .EndDate = EndDate}
        Report.Products = GetInventoryProductList(List, Sort, InventoryLocationsAll())
        ShowTitled(Destination, Report, "Product Commissions", Customer.DisplayName & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    Public Sub RunCustomerCommissionReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal MultipleCustomers As Boolean)
        ' Only the dates and customers reach this report. It has no product list, unlike the
        ' product commission report.
        Dim Report As New rptINVCustomerSaleCommission With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Customers = Customers
        ShowTitled(Destination, Report, "Customer Commissions", CustomersTitle(Customers) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    Public Sub RunSalesTaxByCustomerReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal AllCustomers As Boolean)
        ' AllCustomers changes only the subtitle here. The Customers list is passed to the report
        ' either way.
        Dim Report As New rptINVSalesTaxByCustomer With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Products = GetInventoryProductList(List, Sort, InventoryLocationsAll())
        Report.Customers = Customers
        ShowTitled(Destination, Report, "Sales Tax By Customer", If(AllCustomers, "All Customers", CustomersTitle(Customers)) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

#End Region

#Region "Customer invoices"

    Public Sub RunINVCustomerSalesSummaryRpt(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowCOGS As Boolean)
        ' This report takes the start as SinceDate rather than StartDate. Its accounts are those
        ' of the resident balances liability type, in account number order.
        Dim Report As New rptINVCustomerSales With {.SinceDate = StartDate, .EndDate = EndDate, .ShowCOGS = ShowCOGS}
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        Report.Accounts = Accounts
        Report.Customers = Customers
        Report.Transactions = CustomerInvoices(Customers, StartDate, EndDate)
        ShowTitled(Destination, Report, "Customer Sales Summary", CustomersTitle(Customers) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    Public Sub RunINVCustomerCreditSummaryRpt(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowCOGS As Boolean)
        ' The dates reach this report only through the credit invoices loaded for it. The report
        ' itself is given no period.
        Dim Report As New rptINVCustomerCredits With {.ShowCOGS = ShowCOGS}
        Report.Customers = Customers
        Report.Transactions = CustomerInvoices(Customers, StartDate, EndDate, True)
        ShowTitled(Destination, Report, "Customer Credit Summary", CustomersTitle(Customers) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    Public Sub RunCustomerInvoicesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptINVCustInvoices
        Report.Transactions = CustomerInvoices(Customers, StartDate, EndDate)
        ShowTitled(Destination, Report, "Customer Invoices", CustomersTitle(Customers) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    Public Sub RunResidentInvoiceSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal AllCustomers As Boolean)
        Dim Report As New rptResidentInvoiceTaxTotal
        ' Passing Nothing when AllCustomers is set makes CustomerInvoices skip its customer
        ' filter, so every customer's invoices in the period are kept.
        Report.Invoices = CustomerInvoices(If(AllCustomers, Nothing, Customers), StartDate, EndDate)
        ShowTitled(Destination, Report, "Resident Invoice Summary", If(AllCustomers, "All Customers", CustomersTitle(Customers)) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

#End Region

#Region "Invoices of a period"

    ''' <summary>
    ''' Fills an invoice report with one invoice (InvoiceID above 0) or the invoices of the
    ''' customers in the period, chosen by the credit, collect, indigent and vending views.
    ''' </summary>
    Private Sub RunInvoicesReport(ByVal Destination As ViewPrintEnum, ByVal Report As Object, ByVal Title As String, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        ' Stays empty when one invoice is given by ID until that invoice's customer is read.
        ' Otherwise it is handed to GetInvoicesForPeriodReports before being set on the report.
        Dim CustomerName As String = ""
        Dim SubTitle As String
        Dim Invoices As New TransactionList
        ' A positive InvoiceID takes priority. In that case the customers, dates and views are
        ' ignored and only that invoice is reported.
        If InvoiceID > 0 Then
            Invoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)
            Dim InvoiceCustomers As New FinancialEntityList
            ' Requires the ID to match an invoice and that invoice's primary entity to be found,
            ' because the first row of each list is read without checking the count.
            InvoiceCustomers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Invoices(0).PrimaryEntityID)
            CustomerName = InvoiceCustomers(0).DisplayName
            ' For example, "Invoice Reference: " followed by the reference, then "   Dated: " and
            ' the posted date as a short date.
            SubTitle = "Invoice Reference: " & Invoices(0).CustomerInvoiceReference & "   Dated: " & Invoices(0).DatePosted.ToShortDateString
        Else
            Invoices = GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If
        ' Report is late bound, so every report class passed here needs both an Invoices and a
        ' CustomerName property.
        Report.Invoices = Invoices
        Report.CustomerName = CustomerName
        ShowTitled(Destination, Report, Title, SubTitle)
    End Sub

    Public Sub RunINVCustomerResHousingReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal IncludeReceiptNumber As Boolean, ByVal VendingView As VendingView)
        ' IncludeReceiptNumber is set only on this report before it goes through the shared
        ' invoice routine.
        RunInvoicesReport(Destination, New rptINVCustomerResHousing With {.IncludeReceiptNumber = IncludeReceiptNumber}, "Resident Housing", InvoiceID, Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, VendingView)
    End Sub

    Public Sub RunINVCustomerResHousingReportSubtotals(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        RunInvoicesReport(Destination, New rptINVCustomerResHousingSubtotals, "Resident Housing Subtotals", InvoiceID, Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, VendingView)
    End Sub

    Public Sub RunINVInvoiceResidentsReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        RunInvoicesReport(Destination, New rptINVInvoiceResidents, "Invoice Residents", InvoiceID, Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, VendingView)
    End Sub

    Public Sub RunINVInvoiceResidentsDetailsReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        RunInvoicesReport(Destination, New rptINVInvoiceResidentsDetails, "Invoice Resident Details", InvoiceID, Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, VendingView)
    End Sub

    Public Sub RunINVInvoiceCreditReasonsReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        RunInvoicesReport(Destination, New rptINVInvoiceCreditReasons, "Invoice Credit Reasons", InvoiceID, Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, VendingView)
    End Sub

    Public Sub RunCustomerPeriodInvoiceReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim CustomerName As String = ""
        Dim Report As New rptINVCustomerPeriodInvoice With {.StartDate = dtStart, .EndDate = dtEnd}
        ' CustomerName is handed to the period lookup before the subtitle is built from it, so the
        ' subtitle reflects whatever that lookup leaves in it.
        Report.CustomerInvoices = GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
        Report.Customers = Customers
        ShowTitled(Destination, Report, "Customer Period Invoice", CustomerName & " " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString)
    End Sub

    Public Sub RunINVPeriodInvoiceList(ByVal Destination As ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView, ByVal AllCustomers As Boolean)
        Dim CustomerName As String = ""
        Dim Report As New rptINVPeriodInvoiceList
        ' A single selected customer is also passed as the Customer argument, while any other
        ' count passes Nothing. Customers must not be Nothing, because its Count is read.
        Report.Invoices = GetInvoicesForPeriodReports(If(Customers.Count = 1, Customers(0), Nothing), Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
        ShowTitled(Destination, Report, "Period Invoice List", If(AllCustomers, "All Customers", CustomersTitle(Customers)) & " " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString)
    End Sub

    ''' <summary>The residents of one invoice (InvoiceID above 0) or of the invoices given, subtotalled by the picked housing location.</summary>
    Public Sub RunCustomerResHousingReportSubtotals(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal PickedLocation As String, Optional ByVal Invoices As InvoiceList = Nothing)
        Dim Transactions As New TransactionList
        ' One invoice by ID takes priority over an Invoices list. With neither, Transactions stays
        ' empty and the report runs with no rows.
        If InvoiceID > 0 Then
            Transactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, InvoiceID)
        ElseIf Invoices IsNot Nothing Then
            For Each Invoice As Invoice In Invoices
                ' Loads each invoice's transactions in turn. This call passes False as its first
                ' argument where the single load above passes True.
                Transactions.DBFind(False, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)
            Next
        End If
        Dim Report As New rptCustomerResHousingSubtotals With {.PickedLocation = PickedLocation, .CustomerName = CustomersTitle(Customers)}
        Report.Invoices = Transactions
        ' The subtitle shows the raw InvoiceID, not the customer invoice reference the other
        ' invoice reports show.
        ShowTitled(Destination, Report, "Resident Housing Subtotals", If(InvoiceID > 0, "Invoice " & InvoiceID, "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString))
    End Sub

    ''' <summary>Prints one customer invoice.</summary>
    Public Sub RunINVCustomerInvoiceReport(ByVal Destination As ViewPrintEnum, ByVal Invoice As Transaction)
        Dim Report As New rptINVCustomerInvoice
        ' Loads the invoice into the report's own Invoices list by transaction ID, so only the ID
        ' is taken from the Invoice argument for the data.
        Report.Invoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Invoice.TransactionID)
        ShowTitled(Destination, Report, "Invoice #" & Invoice.CustomerInvoiceReference, "Dated " & Invoice.DatePosted.ToShortDateString)
    End Sub

#End Region


#Region "One invoice"

    Private Function InvoiceReference(ByVal TransactionID As Integer) As String
        Dim Invoices As New TransactionList
        Invoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        ' Falls back to the ID as text when no transaction is found. For example, ID 42 with no
        ' match gives "Invoice #42" in the callers' subtitles.
        Return If(Invoices.Count > 0, Invoices(0).CustomerInvoiceReference, TransactionID.ToString)
    End Function

    ''' <summary>The orders of one invoice that were started over, with who authorized it.</summary>
    Public Sub RunAuthorizedStartOvers(ByVal Destination As ViewPrintEnum, ByVal TransactionID As Integer)
        Dim Orders As New CustomerEntityList
        Orders.DBFind(True, CustomerEntityList.DBFindEnum.OrdersStartedOverByTransactionID, TransactionID)
        ' Looked up once and used both on the report and in the subtitle, so the two always agree.
        Dim Reference As String = InvoiceReference(TransactionID)
        ShowTitled(Destination, New rptAuthorizedStartOvers With {.CustomerEntities = Orders, .InvoiceReference = Reference}, "Authorized Start Overs", "Invoice #" & Reference)
    End Sub

    ''' <summary>The orders of one invoice, those verified, unverified or all as OrdersToShow says.</summary>
    Public Sub RunINVOrderVerificationReport(ByVal Destination As ViewPrintEnum, ByVal TransactionID As Integer, ByVal OrdersToShow As rptINVOrdersVerified.OrderViewOptions)
        Dim Orders As New CustomerEntityList
        Orders.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, TransactionID)
        ShowTitled(Destination, New rptINVOrdersVerified With {.CustomerEntities = Orders, .OrdersToShow = OrdersToShow}, "Order Verification", "Invoice #" & InvoiceReference(TransactionID))
    End Sub

    ''' <summary>The back orders one invoice left, by inventory location.</summary>
    Public Sub RunInvoiceBackOrderReport(ByVal Destination As ViewPrintEnum, ByVal TransactionID As Integer)
        Dim Invoices As New TransactionList
        Invoices.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        ' When the transaction is not found, no report is shown and nothing is reported to the
        ' user.
        If Invoices.Count = 0 Then Exit Sub
        ShowTitled(Destination, New rptBackOrders With {.Transaction = Invoices(0), .InventoryLocations = InventoryLocationsAll()}, "Back Orders", "Invoice #" & Invoices(0).CustomerInvoiceReference)
    End Sub

#End Region


#Region "Tax and daily sales"

    ''' <summary>The sales tax one customer (expense account) collected on each product in the period.</summary>
    Public Sub RunSalesTaxReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customer As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder)
        ' Customer must not be Nothing, because its DisplayName is read for the subtitle.
        Dim Report As New rptINVSalesTax With {.Customer = Customer, .StartDate = StartDate, .EndDate = EndDate}
        Report.Products = GetInventoryProductList(List, Sort, InventoryLocationsAll())
        ShowTitled(Destination, Report, "Sales Tax", Customer.DisplayName & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    Public Sub RunTaxableSalesByInvoiceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptINVTaxableSalesByInvoice
        Report.Invoices = CustomerInvoices(Customers, StartDate, EndDate)
        ShowTitled(Destination, Report, "Taxable Sales By Invoice", CustomersTitle(Customers) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    ''' <summary>The invoices of each day in the period; the report reads them itself.</summary>
    Public Sub RunDailyInvoicesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Only the period is passed, so this report does its own loading.
        ShowTitled(Destination, New rptDailyInvoices With {.StartDate = StartDate, .EndDate = EndDate}, "Daily Invoices", StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

#End Region


#Region "Inventory reports"

    ''' <summary>The inventory locations one location stands for in the reports that take a list.</summary>
    Private Function LocationList(ByVal Location As FinancialEntity) As FinancialEntityList
        ' Wraps one location's data row in a list for reports that take a list of locations.
        ' Location must not be Nothing.
        Dim Locations As New FinancialEntityList
        Locations.AddRow(Location.DataRow)
        Return Locations
    End Function

    ''' <summary>Whether each product stocked at the location is active; the report reads the products itself.</summary>
    Public Sub RunInventoryStatusReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity)
        Dim Report As New rptINVInventoryStatus
        Report.Inventories = LocationList(Location)
        ShowTitled(Destination, Report, "Inventory Status", DisplayInventoryListType(Location))
    End Sub

    ''' <summary>The active products that a price list marks out of stock.</summary>
    Public Sub RunOutOfStockReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Report As New rptINVOutOfStock
        ' Active products in code order, with no location list passed to the product lookup.
        Report.Products = GetInventoryProductList(InventoryListType.ActiveProducts, InventorySortOrder.ByCode, Nothing)
        ShowTitled(Destination, Report, "Out Of Stock Products", "As of " & Date.Today.ToShortDateString)
    End Sub

    ''' <summary>
    ''' Each product's stock at the location at the start and end of the period, with what was
    ''' received, adjusted and sold between: the detail lists are found as for the totals report,
    ''' and the count adjustments of the period are its variance.
    ''' </summary>
    Public Sub RunInventoryAnalysisReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity, ByVal dtStart As Date, ByVal dtEnd As Date)
        ' Each of the seven detail lists is loaded separately and handed to the report under its
        ' own property. The array index decides which property receives which list.
        Dim Report As New rptINVInventoryAnalysis With {.StartDate = dtStart, .EndDate = dtEnd}
        ' The detail lists below cover the period by type only. Location narrows only the stock
        ' records loaded after them.
        Dim Details As InventoryDetailList() = {New InventoryDetailList, New InventoryDetailList, New InventoryDetailList, New InventoryDetailList, New InventoryDetailList, New InventoryDetailList, New InventoryDetailList}
        Details(0).DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryReceipt, dtStart, dtEnd)
        Details(1).DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryAdjustmentCount, dtStart, dtEnd)
        ' Lost and damage rows use the same find mode and value list as in the totals report.
        Details(2).DBFindV2(True, InventoryDetailList.DBFindEnum.ByTypeAndTransactionAddTypeNoVoids, 3, dtStart, dtEnd, "(5,6)")
        Details(3).DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryAdjustmenVendorReturn, dtStart, dtEnd)
        ' Reversal rows, again with the same value list as the totals report.
        Details(4).DBFindV2(True, InventoryDetailList.DBFindEnum.ByTypeAndTransactionAddTypeNoVoids, 3, dtStart, dtEnd, "(0,2,3,4)")
        Details(5).DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventorySale, dtStart, dtEnd)
        ' Same find mode, type and dates as index 1, but loaded into its own list so that the
        ' variance property gets a separate list from the count adjustments.
        Details(6).DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryAdjustmentCount, dtStart, dtEnd)
        Dim InventoryProducts As New InventoryProductList
        InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Location.InventoryID)
        Report.InventoryLocations = LocationList(Location)
        ' Non-kit products only, grouped by product group, regardless of the location's own stock.
        Report.Products = GetInventoryProductList(InventoryListType.AllNonKitProducts, InventorySortOrder.ByProductGroup, Report.InventoryLocations)
        Report.InventoryProducts = InventoryProducts
        Report.InventoryProductsReceived = Details(0)
        Report.InventoryProductsAdjustedR = Details(1)
        Report.InventoryProductsAdjustedReceived = Details(2)
        Report.InventoryProductsVendorReturns = Details(3)
        Report.InventoryProductsAdjustedC = Details(4)
        Report.InventoryProductSales = Details(5)
        Report.InventoryProductsVariance = Details(6)
        ' For example, "All Non-Kit Products at " followed by the location's name, then the
        ' period's short dates joined by " to ".
        ShowTitled(Destination, Report, "Inventory Analysis", DisplayInventoryListType(Location, InventoryListType.AllNonKitProducts) & " " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString)
    End Sub

    ''' <summary>The products at the location with a reorder point, their stock on hand against it.</summary>
    Public Sub RunInventoryReorderReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity)
        Dim Report As New rptINVInventoryReorder
        ' The location reaches this report only through InventoryLocations. The product list is
        ' the same for every location.
        Report.Products = GetInventoryProductList(InventoryListType.AllActiveNonKitProducts, InventorySortOrder.ByCode, Nothing)
        Report.InventoryLocations = LocationList(Location)
        ShowTitled(Destination, Report, "Inventory Reorder", DisplayInventoryListType(Location, InventoryListType.AllActiveNonKitProducts))
    End Sub

    ''' <summary>The stock location of each product at the location.</summary>
    Public Sub RunStockLocationsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity)
        Dim Report As New rptINVStockLocations
        Report.Inventories = LocationList(Location)
        Report.Products = GetInventoryProductList(InventoryListType.ActiveProducts, InventorySortOrder.ByCode, Nothing)
        ' Like the bin locations report below, this takes active products in code order and leaves
        ' the location handling to the report.
        ShowTitled(Destination, Report, "Stock Locations", DisplayInventoryListType(Location, InventoryListType.ActiveProducts))
    End Sub

    ''' <summary>The bin location of each product at the location.</summary>
    Public Sub RunBinLocationsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity)
        Dim Report As New rptINVBinLocations
        Report.Inventories = LocationList(Location)
        Report.Products = GetInventoryProductList(InventoryListType.ActiveProducts, InventorySortOrder.ByCode, Nothing)
        ShowTitled(Destination, Report, "Bin Locations", DisplayInventoryListType(Location, InventoryListType.ActiveProducts))
    End Sub

    ''' <summary>The active products by product group, as a list or as a count sheet.</summary>
    Public Sub RunInventoryItemsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal CountSheet As Boolean)
        ' CountSheet decides both the report's layout flag and which of the two titles is shown.
        Dim Report As New rptINVInventoryItems With {.CountSheet = CountSheet}
        Report.Products = GetInventoryProductList(InventoryListType.ActiveProducts, InventorySortOrder.ByProductGroup, Nothing)
        ShowTitled(Destination, Report, If(CountSheet, "Inventory Count Sheet", "Inventory Items"), DisplayInventoryListType(, InventoryListType.ActiveProducts) & " by " & DisplayInventorySort(InventorySortOrder.ByProductGroup))
    End Sub

    ''' <summary>The active kits with the parts each holds.</summary>
    Public Sub RunKitsReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Report As New rptINVKits
        Report.Products = GetInventoryProductList(InventoryListType.AllActiveKitProducts, InventorySortOrder.ByCode, Nothing)
        ShowTitled(Destination, Report, "Kits", DisplayInventoryListType(, InventoryListType.AllActiveKitProducts))
    End Sub

    ''' <summary>The UPCs of each active product.</summary>
    Public Sub RunProductUPCsReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Report As New rptINVProductupcs
        Report.Products = GetInventoryProductList(InventoryListType.ActiveProducts, InventorySortOrder.ByCode, Nothing)
        ShowTitled(Destination, Report, "Product UPCs", DisplayInventoryListType(, InventoryListType.ActiveProducts))
    End Sub

    ''' <summary>A count line for each case size a vendor sells an active product in, with the product's bin location at the location.</summary>
    Public Sub RunInventoryCountSheetExtendedReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity)
        Dim Report As New rptINVInventoryCountSheetExtended
        Dim InventoryProducts As New InventoryProductList
        ' The location's stock records, which the report pairs with the active non-kit products
        ' loaded below.
        InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Location.InventoryID)
        Report.InventoryProducts = InventoryProducts
        Report.Products = GetInventoryProductList(InventoryListType.AllActiveNonKitProducts, InventorySortOrder.ByProductGroup, Nothing)
        ShowTitled(Destination, Report, "Inventory Count Sheet Extended", DisplayInventoryListType(Location, InventoryListType.AllActiveNonKitProducts))
    End Sub

    ''' <summary>The products on the invoices finalized in the period, with the quantity, price and tax of each.</summary>
    Public Sub RunProductList2Report(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptINVProductList2
        Dim Invoices As New InvoiceList
        ' This InvoiceList find takes the mode first and no Boolean, unlike the TransactionList
        ' finds elsewhere in this module.
        Invoices.DBFind(InvoiceList.DBFindEnum.AllFinalized, Nothing, StartDate, EndDate)
        ' The detail lookup is skipped when no finalized invoice falls in the period, which leaves
        ' InvoiceDetails as the report created it.
        If Invoices.Count > 0 Then Report.InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, Invoices.BuildInvoiceIDList)
        ' The ProductID sort is applied whether or not details were loaded, with an empty filter
        ' so that every row is kept.
        Report.InvoiceDetails.ActivateFilter("", "ProductID ASC", DataViewRowState.CurrentRows)
        ShowTitled(Destination, Report, "Product List", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The quantity of each product sold in the period, at its wholesale cost.</summary>
    Public Sub RunINVProductSalesByDetailsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Sales As New InventoryDetailList
        ' Sale rows are found by type and date only. The chosen location reaches the report
        ' through InventoryLocations.
        Sales.DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventorySale, StartDate, EndDate)
        Dim Report As New rptINVProductSalesByDetails With {.StartDate = StartDate, .EndDate = EndDate, .InventoryDetails = Sales, .InventoryLocations = LocationList(Location)}
        Report.Products = GetInventoryProductList(InventoryListType.AllProducts, InventorySortOrder.ByCode, Report.InventoryLocations)
        ShowTitled(Destination, Report, "Product Sales By Details", DisplayInventoryListType(Location) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    ''' <summary>Each customer's sales, tax and commission in the period.</summary>
    Public Sub RunSalesCommissionReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date)
        ' AllCustomers is always True here, whatever customers are passed.
        Dim Report As New rptINVSalesCommissionReport With {.StartDate = StartDate, .EndDate = EndDate, .AllCustomers = True}
        Report.Customers = Customers
        Report.Products = GetInventoryProductList(InventoryListType.AllProducts, InventorySortOrder.ByCode, Nothing)
        Report.Title = "Sales Commissions"
        ' Unlike the other runs, this one sets only a Title and calls ShowReport directly with its
        ' extra arguments, so no subtitle is built.
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>The taxable sales and each tax of every product, over the customers' price lists.</summary>
    Public Sub RunSalesTaxMultiReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptINVSalesTaxMulti With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Customers = Customers
        Report.Products = GetInventoryProductList(InventoryListType.AllProducts, InventorySortOrder.ByCode, Nothing)
        ShowTitled(Destination, Report, "Sales Tax", CustomersTitle(Customers) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

    ''' <summary>
    ''' The cost of the goods the site's onsite customer (its own commissary) sold from the
    ''' location in the period, by product group.
    ''' </summary>
    Public Sub RunOnsiteCOGSReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' OnsiteCustomerID must match a customer site, because Onsite's DisplayName is read below
        ' without a Nothing check.
        Dim Onsite As FinancialEntity = GlobalSettings.CustomerSites.Find(GlobalSettings.UserOptions.OnsiteCustomerID)
        ' The location list is set through the underscored member directly, while Inventory below
        ' gets the single location itself.
        Dim Report As New rptINVOnsiteCOGS With {.StartDate = StartDate, .EndDate = EndDate, ._InventoryLocations = LocationList(Location)}
        Report.Customer = Onsite
        Report.Inventory = Location
        Report.CustomerName = Onsite.DisplayName
        ShowTitled(Destination, Report, "Onsite Cost of Goods Sold", DisplayInventoryListType(Location) & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

#End Region


End Module
