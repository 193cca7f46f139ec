' Builds report objects for customer invoices, pull sheets, preorder quantities, item pricing,
' handheld transactions and a master invoice, fills their properties, and hands each one to
' ShowReport for viewing or printing. Most invoice reports follow the same path. A positive
' InvoiceID loads that one transaction and its owning customer; otherwise
' GetInvoicesForPeriodReports collects invoices for a date range and sets CustomerName through its
' ByRef argument. The collected rows are then narrowed to those whose InventoryID belongs to a
' resident entity, and that filtered list is what each report receives. The pull sheet sends one
' report per pick list, and the preorder report switches to a landscape layout under one user
' option.
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.Globals

Partial Module modReports
    ''' <summary>
    ''' Builds the resident quantity-details report from the shared invoice selection, and passes
    ''' ReportType through to the report unchanged.
    ''' </summary>
    Public Sub RunINVResQtyDetailsReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ProductOrderCode As String, ByVal ViewCredits As CreditView, ByVal ReportType As rptINVResQtyDetails.ReportTypes, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim rptINVResQty As New rptINVResQtyDetails
        Dim InvoiceList As New TransactionList
        Dim UnpaidList As New TransactionList
        Dim CustomerName As String
        Dim SubTitle As String
        Dim ResidentList As New FinancialEntityList

        ' The single-invoice branch reads UnpaidList(0) and Customers(0) without checking them, so
        ' the ID must match an existing transaction and Customers must not be Nothing. Reassigning
        ' Customer here changes only the local copy, because it is passed ByVal.
        If InvoiceID > 0 Then
            UnpaidList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)  'get this invoice
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, UnpaidList(0).PrimaryEntityID)  'get the customer that has this invoice
            Customer = Customers(0)
            CustomerName = Customer.DisplayName
            SubTitle = "Invoice Reference: " & UnpaidList(0).CustomerInvoiceReference & "   Dated: " & UnpaidList(0).DatePosted.ToShortDateString
        Else
            ' CustomerName is set through the ByRef parameter to "All Customers", "Selected
            ' Customers" or the single customer's name.
            UnpaidList = modReports.GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If

        ' The resident entities are loaded only to build the ID list used by the filter on the
        ' next line.
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
        ' Copies into InvoiceList only the current rows, which excludes deleted rows, whose
        ' InventoryID is one of the resident entity IDs. Every report in this module is given the
        ' filtered list rather than UnpaidList.
        UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)
        rptINVResQty.ReportType = ReportType
        rptINVResQty.Invoices = InvoiceList
        rptINVResQty.Title = "Resident Quantity Details"
        rptINVResQty.CustomerName = CustomerName
        rptINVResQty.SubTitle = SubTitle
        ShowReport(Destination, rptINVResQty, "", 1)
    End Sub
    ''' <summary>
    ''' Same invoice selection and resident filter as the quantity report, plus the product order
    ''' code and a wholesale column switch taken from the customer's detail record.
    ''' </summary>
    Public Sub RunINVCustomerResDetailsReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ProductOrderCode As String, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim rptINVCustResDetails As New rptINVCustomerResDetails
        Dim InvoiceList As New TransactionList
        Dim UnpaidList As New TransactionList
        Dim CustomerName As String
        Dim SubTitle As String
        Dim ResidentList As New FinancialEntityList

        If InvoiceID > 0 Then
            UnpaidList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)  'get this invoice
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, UnpaidList(0).PrimaryEntityID)  'get the customer that has this invoice
            Customer = Customers(0)
            CustomerName = Customer.DisplayName
            SubTitle = "Invoice Reference: " & UnpaidList(0).CustomerInvoiceReference & "   Dated: " & UnpaidList(0).DatePosted.ToShortDateString
        Else
            UnpaidList = modReports.GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
        UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)
        rptINVCustResDetails.Invoices = InvoiceList
        rptINVCustResDetails.Title = "Resident Invoice Details"
        rptINVCustResDetails.CustomerName = CustomerName
        rptINVCustResDetails.SubTitle = SubTitle

        rptINVCustResDetails.ProductOrderCode = ProductOrderCode

        ' Customer can still be Nothing when a date range was chosen without a single customer. In
        ' that case, or when the customer has no detail record, WholesaleVisible keeps whatever
        ' value the report starts with.
        If Customer IsNot Nothing Then
            Dim detail As CustomerDetail = Customer.GetCustomerDetail
            If detail IsNot Nothing Then
                rptINVCustResDetails.WholesaleVisible = detail.IsWholesaleOnInvoice
            End If
        End If

        ShowReport(Destination, rptINVCustResDetails, "", 1)

    End Sub
    ''' <summary>
    ''' Produces one pull-sheet report per pick list on the customer's price list. All of them share
    ''' the same resident-filtered invoices.
    ''' </summary>
    Public Sub RunINVCustPullSheet(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim PriceList As New ProductPriceList
        Dim PickLists As DataSet
        Dim row As DataRow

        Dim CustomerName As String
        Dim SubTitle As String
        Dim rptINVCustPullDetail As rptINVCustomerResPullDetail
        Dim intReportCount As Integer = 0
        Dim CustDetail As CustomerDetail
        Dim CustomerList As New FinancialEntityList
        Dim InvoiceList As New TransactionList
        Dim UnpaidList As New TransactionList
        Dim ResidentList As New FinancialEntityList

        If InvoiceID > 0 Then
            UnpaidList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)  'get this invoice
            CustomerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, UnpaidList(0).PrimaryEntityID)  'get the customer that has this invoice
            Customer = CustomerList(0)
            CustomerName = Customer.DisplayName
            SubTitle = "Invoice Reference: " & UnpaidList(0).CustomerInvoiceReference & "   Dated: " & UnpaidList(0).DatePosted.ToShortDateString
        Else
            CustomerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Customer.EntityID)  'the given customer, so the single-customer query runs
            UnpaidList = modReports.GetInvoicesForPeriodReports(Customer, CustomerList, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
        UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)


        CustDetail = Customer.GetCustomerDetail

        ' The pick lists come from the customer's price list ID. Each row of the first table
        ' yields one report, and a price list with no pick lists shows nothing.
        PickLists = PriceList.DBLoadDS(ProductPriceList.DBLoadEnum.PickListsByPricelistID, CustDetail.PriceListID)
        For Each row In PickLists.Tables(0).Rows
            ' The pause applies only when printing, and only before the second and later reports.
            ' For example, three pick lists sent to the printer wait twice, 30 seconds in total.
            If Destination = modPrinting.ViewPrintEnum.Print And intReportCount > 0 Then
                System.Threading.Thread.Sleep(15000) 'windows processing printing task for each report
            End If
            rptINVCustPullDetail = New rptINVCustomerResPullDetail
            ' PickList is the only value that differs between the reports built in this loop.
            ' Customer, inventory location, invoices and titles are the same for every sheet.
            rptINVCustPullDetail.PickList = CInt(row("PickList"))
            rptINVCustPullDetail.Customer = Customer
            ' Uses the first configured inventory location for every sheet.
            rptINVCustPullDetail.Inventory = GlobalSettings.InventoryLocations.Item(0)
            rptINVCustPullDetail.Invoices = InvoiceList
            rptINVCustPullDetail.Title = "Resident Pull Sheet"
            rptINVCustPullDetail.SubTitle = SubTitle

            ShowReport(Destination, rptINVCustPullDetail, "", 1)

            intReportCount += 1
        Next
    End Sub

    ''' <summary>
    ''' Bill of lading built on the shared selection. Its single-invoice subtitle shows the
    ''' transaction's Reference rather than CustomerInvoiceReference.
    ''' </summary>
    Public Sub RunINVCustomerBillofLadingReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim rptINVCustBOF As New rptINVCustBillofLading
        Dim InvoiceList As New TransactionList
        Dim UnpaidList As New TransactionList
        Dim CustomerName As String
        Dim SubTitle As String
        Dim ResidentList As New FinancialEntityList

        If InvoiceID > 0 Then
            UnpaidList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)  'get this invoice
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, UnpaidList(0).PrimaryEntityID)  'get the customer that has this invoice
            Customer = Customers(0)
            CustomerName = Customer.DisplayName
            SubTitle = "Invoice Reference: " & CStr(UnpaidList(0).Reference) & "   Dated: " & UnpaidList(0).DatePosted.ToShortDateString
        Else
            UnpaidList = modReports.GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
        UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)
        rptINVCustBOF.Invoices = InvoiceList
        rptINVCustBOF.Title = "Bill of Lading"
        rptINVCustBOF.CustomerName = CustomerName
        rptINVCustBOF.SubTitle = SubTitle
        ShowReport(Destination, rptINVCustBOF, "", 1)

    End Sub

    ''' <summary>
    ''' Product list report. It combines the resident-filtered invoices with every active product
    ''' and uses the caller's switches for order blanks and bulk columns.
    ''' </summary>
    Public Sub RunINVCustInvoiceProductsReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal ShowBulkColumns As Boolean, ByVal ShowOrderBlank As Boolean, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim rptINVCustInvoiceProducts As New rptINVCustInvoiceProducts
        Dim ProductList As New ProductList
        ProductList.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        Dim InvoiceList As New TransactionList
        Dim UnpaidList As New TransactionList
        Dim CustomerName As String
        Dim SubTitle As String
        Dim ResidentList As New FinancialEntityList

        If InvoiceID > 0 Then
            UnpaidList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)  'get this invoice
            ' This report alone creates a list when the caller passes none, so a single-invoice
            ' run works without a customer list. The date-range branch still needs one, because
            ' GetInvoicesForPeriodReports reads Customers.Count.
            If Customers Is Nothing Then Customers = New FinancialEntityList
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, UnpaidList(0).PrimaryEntityID)  'get the customer that has this invoice
            Customer = Customers(0)
            CustomerName = Customer.DisplayName
            SubTitle = "Invoice Reference: " & CStr(UnpaidList(0).Reference) & "   Dated: " & UnpaidList(0).DatePosted.ToShortDateString
        Else
            UnpaidList = modReports.GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
        UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)

        rptINVCustInvoiceProducts.OrderBlanks = ShowOrderBlank
        rptINVCustInvoiceProducts.ShowBulkColumns = ShowBulkColumns
        rptINVCustInvoiceProducts.Invoices = InvoiceList
        rptINVCustInvoiceProducts.Products = ProductList
        rptINVCustInvoiceProducts.Title = "Product List"
        rptINVCustInvoiceProducts.CustomerName = CustomerName
        rptINVCustInvoiceProducts.SubTitle = SubTitle

        If Customer IsNot Nothing Then
            Dim detail As CustomerDetail = Customer.GetCustomerDetail
            If detail IsNot Nothing Then
                Dim list As PriceList = detail.GetPriceList
                rptINVCustInvoiceProducts.WholesaleVisible = detail.IsWholesaleOnInvoice
                ' The tax column needs both the detail flag and either no price list or a taxable
                ' one. With the flag on, a missing list shows the column, while a list that is not
                ' taxable hides it.
                rptINVCustInvoiceProducts.TaxColumnVisible = detail.IsTaxColumnOnInvoice AndAlso (list Is Nothing OrElse list.IsTaxable)
                ' The unit setting is copied from the customer detail. The product invoice report
                ' sets its PiecePricing from the same field.
                rptINVCustInvoiceProducts.UnitReport = detail.BulkProductReportUnits
            End If
        End If

        ShowReport(Destination, rptINVCustInvoiceProducts, "", 1)

    End Sub
    ''' <summary>
    ''' Chooses between a landscape and a standard preorder report. Both branches load all products
    ''' sorted by order code and collect residents who have unposted preorders but no Location1.
    ''' </summary>
    Public Sub RunPreorderQuantityReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Loc1 As String, ByVal Locations As ArrayList)
        ' The landscape layout is used only for the all-locations run, with Loc1 empty, when the
        ' export option is on. A named location, or the option turned off, goes to the standard
        ' report below.
        If Loc1 = "" AndAlso GlobalSettings.UserOptions.TelmerioOrderExportEnabled("") Then
            Dim rptPQ As New rptPreorderQtyLandscape

            rptPQ.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

            Dim ResList As New FinancialEntityList
            Dim FinancialEntity As New FinancialEntity
            Dim ResidentNameMessage As String
            Dim ProductList As New ProductList
            ' Loads all products, not only active ones, and sorts them by OrderCode ascending for
            ' the report.
            ProductList.DBFind(True, ProductList.DBFindEnum.All, 0)
            ProductList.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)

            Dim InvoiceList As New TransactionList
            Dim UnpaidList As New TransactionList

            Dim ResidentList As New FinancialEntityList
            ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
            UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)

            ' Preorder OrderEntityID values are resolved against this list of residents, which
            ' is also handed to the report as Residents.
            ResList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)

            Dim ResListNoLocation1 As New ArrayList
            Dim ordersListNoLoc1 As New PreorderList
            Dim preordNoLoc1 As New Preorder

            ' Each unposted preorder's OrderEntityID is looked up in ResList. A resident with a
            ' blank Location1 is added to the warning once, by name, however many preorders they
            ' have. For example, two preorders from the same unlocated resident produce a single
            ' line.
            ordersListNoLoc1.DBFind(True, PreorderList.DBFindEnum.AllUnposted, 0)
            For Each preordNoLoc1 In ordersListNoLoc1
                FinancialEntity = ResList.Find(preordNoLoc1.OrderEntityID)
                If FinancialEntity.Location1 = "" Then
                    If Not ResListNoLocation1.Contains(FinancialEntity.Name) Then
                        ResListNoLocation1.Add(FinancialEntity.Name)
                        ResidentNameMessage = ResidentNameMessage & FinancialEntity.Name & vbNewLine
                    End If
                End If
            Next

            ' Warning only; the report still runs after the box is closed. Locations(0) is the blank
            ' Location1 that the list starts with and gets no column, so nine entries are eight locations.
            If GlobalSettings.UserOptions.TelmerioOrderExportEnabled("") = True AndAlso Not Locations.Count <= 9 Then
                ' The message is only a warning. The report is still built and shown after the
                ' user closes it.
                MessageBox.Show("This report is made for eight or less locations. Running more than eight will give reporting errors.", "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            rptPQ.Residents = ResList
            rptPQ.Loc1 = Loc1
            rptPQ.Locations = Locations
            rptPQ.Invoices = InvoiceList


            If Loc1 = "" Then
                rptPQ.CustomerName = "All Locations"
            Else
                rptPQ.CustomerName = Loc1
            End If

            rptPQ.Products = ProductList
            rptPQ.Title = "Preorder Quantities"
            ' ResidentNameMessage starts as Nothing, and VB treats Nothing as equal to an empty
            ' string. So the warning appears only when at least one name was collected and the
            ' option is on.
            If ResidentNameMessage <> "" AndAlso GlobalSettings.UserOptions.TelmerioOrderExportEnabled("") = True Then
                MessageBox.Show("The following inmates do not have an assigned Location 1. This will cause reporting errors." & vbCrLf & ResidentNameMessage, "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ShowReport(Destination, rptPQ, "", 1)

        Else
            ' Standard-layout branch. It follows the same steps without the location-count
            ' warning, and its message says the missing locations may cause errors rather than
            ' will.
            Dim rptPQ As New rptPreorderQty

            Dim ResList As New FinancialEntityList
            Dim FinancialEntity As New FinancialEntity
            Dim ResidentNameMessage As String
            Dim ProductList As New ProductList
            ProductList.DBFind(True, ProductList.DBFindEnum.All, 0)
            ProductList.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)

            Dim InvoiceList As New TransactionList
            Dim UnpaidList As New TransactionList

            Dim ResidentList As New FinancialEntityList
            ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
            UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)

            ResList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)

            Dim ResListNoLocation1 As New ArrayList
            Dim ordersListNoLoc1 As New PreorderList
            Dim preordNoLoc1 As New Preorder

            ordersListNoLoc1.DBFind(True, PreorderList.DBFindEnum.AllUnposted, 0)
            For Each preordNoLoc1 In ordersListNoLoc1
                FinancialEntity = ResList.Find(preordNoLoc1.OrderEntityID)
                If FinancialEntity.Location1 = "" Then
                    If Not ResListNoLocation1.Contains(FinancialEntity.Name) Then
                        ResListNoLocation1.Add(FinancialEntity.Name)
                        ResidentNameMessage = ResidentNameMessage & FinancialEntity.Name & vbNewLine
                    End If
                End If
            Next

            rptPQ.Residents = ResList
            rptPQ.Loc1 = Loc1
            rptPQ.Locations = Locations
            rptPQ.Invoices = InvoiceList
            If Loc1 = "" Then
                rptPQ.CustomerName = "All Locations"
            Else
                rptPQ.CustomerName = Loc1
            End If

            rptPQ.Products = ProductList
            rptPQ.Title = "Preorder Quantities"
            ' Even in this branch the missing-location warning depends on the export option, so
            ' with the option off no names are reported.
            If ResidentNameMessage <> "" AndAlso GlobalSettings.UserOptions.TelmerioOrderExportEnabled("") = True Then
                MessageBox.Show("The following inmates do not have an assigned Location 1. This may cause reporting errors." & vbCrLf & ResidentNameMessage, "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ShowReport(Destination, rptPQ, "", 1)
        End If
    End Sub

    ''' <summary>
    ''' Collects invoices for the period and returns the caller's display name through CustomerName.
    ''' Customers must not be Nothing, because its Count is read first.
    ''' </summary>
    Private Function GetInvoicesForPeriodReports(ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByRef CustomerName As String, ByVal ViewVending As VendingView) As TransactionList
        Dim list As New TransactionList
        Dim CustomerID As Integer = 0

        If Customer IsNot Nothing Then CustomerID = CInt(Customer.EntityID)
        ' Exactly one entry uses a single query, named after Customer, or "All Customers" when
        ' Customer is Nothing. Any other count, including zero, takes the loop. An empty list
        ' therefore returns no invoices but still yields "Selected Customers".
        If Customers.Count = 1 Then
            If Customer IsNot Nothing Then
                CustomerName = Customer.Name
            Else
                CustomerName = "All Customers"
            End If
            list.DBFindInvoices(True, dtStart, dtEnd, CustomerID, IndigentView, CollectView, ViewCredits, ViewVending)
        Else
            CustomerName = "Selected Customers"
            ' Reuses the ByVal Customer variable as the loop variable, which leaves the caller's
            ' reference unchanged. Each loop call passes False as the first argument, where the
            ' single query passes True.
            For Each Customer In Customers
                list.DBFindInvoices(False, dtStart, dtEnd, Customer.EntityID, IndigentView, CollectView, ViewCredits, ViewVending)
            Next
        End If
        Return list
    End Function

    ''' <summary>
    ''' Product invoice report. It takes piece pricing from the customer's detail record, loaded
    ''' here through CustomerDetailList rather than GetCustomerDetail.
    ''' </summary>
    Public Sub RunINVProductInvoiceReport(ByVal Destination As ViewPrintEnum, ByVal InvoiceID As Integer, ByVal Customer As FinancialEntity, ByVal Customers As FinancialEntityList, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        Dim rptINVCustomerProductInvoice As New rptINVCustomerProductInvoice
        Dim ProductList As New ProductList
        ProductList.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        Dim InvoiceList As New TransactionList
        Dim UnpaidList As New TransactionList
        Dim CustomerName As String
        Dim SubTitle As String
        Dim ResidentList As New FinancialEntityList

        If InvoiceID > 0 Then
            UnpaidList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, InvoiceID)  'get this invoice
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, UnpaidList(0).PrimaryEntityID)  'get the customer that has this invoice
            Customer = Customers(0)
            CustomerName = Customer.DisplayName
            SubTitle = "Invoice Reference: " & CStr(UnpaidList(0).Reference) & "   Dated: " & UnpaidList(0).DatePosted.ToShortDateString
        Else
            UnpaidList = modReports.GetInvoicesForPeriodReports(Customer, Customers, dtStart, dtEnd, ViewCredits, CollectView, IndigentView, CustomerName, VendingView)
            SubTitle = "Invoices " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
        End If
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, True)
        UnpaidList.CopyInto(InvoiceList.BaseDataset, "InventoryID IN " & ResidentList.BuildEntityIDListString, DataViewRowState.CurrentRows)

        ' Without a customer, or with no detail row, PiecePricing keeps the report's starting
        ' value. Only the first detail row is used.
        If Customer IsNot Nothing Then
            Dim detailList As New CustomerDetailList()
            detailList.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, Customer.EntityID)
            If detailList.Count > 0 Then
                Dim detail As CustomerDetail = detailList(0)
                rptINVCustomerProductInvoice.PiecePricing = detail.BulkProductReportUnits
            End If
        End If
        rptINVCustomerProductInvoice.Invoices = InvoiceList
        rptINVCustomerProductInvoice.Products = ProductList
        rptINVCustomerProductInvoice.Title = "Product Invoice"
        rptINVCustomerProductInvoice.Customer = Customer
        rptINVCustomerProductInvoice.SubTitle = SubTitle
        ' Nothing is shown when the resident filter leaves no invoices, so the caller gets no
        ' report and no message.
        If InvoiceList.Count > 0 Then
            ShowReport(Destination, rptINVCustomerProductInvoice, "", 1)
        End If
    End Sub


    ''' <summary>
    ''' Lists every customer for one product's pricing. Product must not be Nothing, because its ID,
    ''' order code and description are read.
    ''' </summary>
    Public Sub RunINVCustomerItemPriceReport(ByVal Destination As ViewPrintEnum, ByVal Product As Product)
        Dim rptINVCustomerItemPrice As New rptINVSingleItemPrice

        Dim CustomerList As New FinancialEntityList
        CustomerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        ' Customers are sorted by name while the list is handed to the report. The filter is
        ' turned off again before ShowReport runs.
        CustomerList.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        rptINVCustomerItemPrice.Customers = CustomerList
        rptINVCustomerItemPrice.ProductID = Product.ProductID
        rptINVCustomerItemPrice.Title = "Customer Item Pricing"
        rptINVCustomerItemPrice.SubTitle = CStr(Product.OrderCode) & " " & Product.ShortDescription
        CustomerList.DeactivateFilter()

        ShowReport(Destination, rptINVCustomerItemPrice, "", 1)
    End Sub
    ''' <summary>
    ''' Reports handheld transactions in the date range, sorted by handheld code and then by receipt
    ''' number. Summary is passed through to the report.
    ''' </summary>
    Public Sub RunHandheldTransactions(ByVal Destination As ViewPrintEnum, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal Summary As Boolean)
        Dim rptHandheld As New rptINVHandheldTransactions
        Dim TransList As New HandheldTransactionList
        ' The end bound is moved to the next day and passed through ToShortDateString and CDate,
        ' which drops the time of day. For example, an end of 14:30 on one day becomes midnight at
        ' the start of the next, so the whole end day falls inside the range.
        TransList.DBFind(HandheldTransactionList.DBFindEnum.ByID, 0, dtStart, CDate(dtEnd.AddDays(1).ToShortDateString))
        TransList.ActivateFilter("", "HandheldCode ASC, ReceiptNumber ASC", DataViewRowState.CurrentRows)
        ' When no transactions match, no report is shown.
        If TransList.Count > 0 Then
            rptHandheld.Title = "Handheld Transactions"
            rptHandheld.Subtitle = "From " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString

            rptHandheld.Summary = Summary
            rptHandheld.Transactions = TransList
            ShowReport(Destination, rptHandheld, "", 1)
        End If
    End Sub
    ''' <summary>
    ''' Master invoice report. It receives the period, the view filters and the customer list itself
    ''' rather than a prepared invoice list, and it runs only when at least one customer is given.
    ''' </summary>
    Public Sub RunMasterInvoiceReport(ByVal Destination As ViewPrintEnum, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal Customers As FinancialEntityList, ByVal ViewCredits As CreditView, ByVal CollectView As CollectView, ByVal IndigentView As IndigentView, ByVal VendingView As VendingView)
        'Calls report print routine
        If Customers.Count > 0 Then
            Dim rptMasterInvoice As New rptINVMasterInvoice
            rptMasterInvoice.Title = "Master Invoice"
            rptMasterInvoice.SubTitle = "For the period " & dtStart.ToShortDateString & " to " & dtEnd.ToShortDateString
            ' Both dates are copied to the report unchanged, and the subtitle shows the same
            ' period.
            rptMasterInvoice.dtEnd = dtEnd
            rptMasterInvoice.dtStart = dtStart
            rptMasterInvoice.ViewCredits = ViewCredits
            rptMasterInvoice.IndigentView = IndigentView
            rptMasterInvoice.CollectView = CollectView
            rptMasterInvoice.VendingView = VendingView
            rptMasterInvoice.Customers = Customers
            ShowReport(Destination, rptMasterInvoice, "", 1)
        End If
    End Sub

End Module
