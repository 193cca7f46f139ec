''' <summary>
''' Copies chosen price properties from master product prices onto the matching prices in several
''' price lists, saves each price list in its own transaction, then exports the updates to
''' customers. UpdatePricelists loads the affected prices and customer details once, filters the
''' prices per price list, applies ModifyProperty to each price, saves, and calls
''' ExportUpdatedPricelist. A failure is logged and the price list's name is collected, and the loop
''' goes on with the next list. ModifyProperty copies only the properties listed for that product
''' and then applies site, web and vend price rules that depend on the price list's settings.
''' </summary>
Public Class PricelistChange
    ''' <summary>
    ''' Each member names one price property that can be pushed from a master price; ModifyProperty
    ''' never checks None.
    ''' </summary>
    Public Enum Properties
        None
        OutOfStock
        SitePrice
        ResidentPrice
        WebPrice
        VendPrice
        IsTaxable
        IsTaxable2
        IsTaxable3
        IsTaxable4
        WebTaxable
        WebTaxable2
        WebTaxable3
        WebTaxable4
        IsActive
        IsActiveWeb
        IsActiveVend
        MarkupPercent
        WebMarkupPercent
        VendMarkupPercent
        ExemptAmount
        TaxExemptAmount
        CommissionableAmount
        TaxRatePercent
        IsAutoPrice
        IsIndigent
        Picklist
        Mass
        Volume
    End Enum


    ''' <summary>
    ''' All three arguments must be non-null and non-empty, or an ArgumentException is thrown before
    ''' any database work. The keys of PropertyChanges are product IDs. The returned list holds the
    ''' names of price lists that failed, and is empty when all succeeded.
    ''' </summary>
    Public Function UpdatePricelists(ByVal ProductPricesChanged As ProductPriceList, _
                                     ByVal Pricelists As PriceListList, _
                                     ByVal PropertyChanges As Dictionary(Of Long, List(Of Properties))) As List(Of String)
        If IsNothing(ProductPricesChanged) OrElse ProductPricesChanged.Count < 1 Then Throw New ArgumentException("Value is null or empty", "ProductPricesChanged")
        If IsNothing(Pricelists) OrElse Pricelists.Count < 1 Then Throw New ArgumentException("Value is null or empty", "Pricelists")
        If IsNothing(PropertyChanges) OrElse PropertyChanges.Count < 1 Then Throw New ArgumentException("Value is null or empty", "PropertyChanges")

        Dim CustomerDetails As New CustomerDetailList
        ' Customer details for all the given price lists are loaded once here and matched to each
        ' price in the loop below.
        CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByPriceListIDList, Pricelists.BuildList(Pricelists.BuildListEnum.PriceListID))

        ' For example, keys 5 and 9 give "(-1,5,9)". Because prices are loaded only for these
        ' products, each loaded price's ProductID is a key that the PropertyChanges lookup below
        ' can find.
        Dim ProductIDList As String = String.Format("(-1,{0})", String.Join(",", PropertyChanges.Keys))

        Dim ProductPrices As New ProductPriceList()
        ' A single query loads prices for every price list and listed product; the loop then
        ' narrows them with a filter instead of querying once per list.
        ProductPrices.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListIDListAndProductIDList, _
                    Pricelists.BuildList(Pricelists.BuildListEnum.PriceListID), ProductIDList)

        Dim FailedPricelists As New List(Of String)

        For Each aPricelist As PriceList In Pricelists
            Try
                ' Success commits this price list's changes; any exception rolls back only this
                ' list's work, and the loop continues with the next one.
                GlobalSettings.Database.JoinTransaction()

                ' Clearing the filter first keeps the previous price list's filter from staying in
                ' place, so enumeration yields only this price list's prices.
                ProductPrices.DeactivateFilter()
                ProductPrices.ActivateFilter(String.Format("PriceListID = {0}", aPricelist.PriceListID))

                For Each aPrice As ProductPrice In ProductPrices
                    ' Find returns the master price for the product, and PropertyChanges supplies
                    ' the properties to copy for it.
                    ModifyProperty(ProductPricesChanged.Find(ProductPriceList.FindEnum.ByProductID, aPrice.ProductID), PropertyChanges(aPrice.ProductID), aPrice)

                    For Each aCustomerDetail As CustomerDetail In CustomerDetails
                        If aPrice.PriceListID = aCustomerDetail.PriceListID Then
                            ' When several customer details for this price list pass the
                            ' OnsiteCustomerID check, the last one enumerated is the one left
                            ' attached to the price.
                            If GlobalSettings.UserOptions.SettingHasValue("OnsiteCustomerID", aCustomerDetail.EntityID) Then
                                aPrice.CustomerDetail = aCustomerDetail
                            End If
                        End If
                    Next
                Next

                ' With no prices loaded, the price list record is not touched and the transaction
                ' is committed with no changes.
                If ProductPrices?.Count > 0 Then
                    ProductPrices.DBUpdate()
                    aPricelist.UpdateCustomerCache = False
                    aPricelist.DateLastUpdated = Date.Today
                    aPricelist.LastUpdateUserID = GlobalSettings.CurrentUser.UserID
                    aPricelist.DBUpdate()

                    ' The export runs inside the same Try, so an exception here also rolls back
                    ' the prices and price list saved just above.
                    ExportUpdatedPricelist(aPricelist)
                End If

                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                EventLogEntry(Me.GetType, "Pricelist Export Failed", EventLogType.Error, ex)
                FailedPricelists.Add(aPricelist.Name)
            End Try
        Next

        ' Runs once after every price list has been tried, whether or not any failed.
        GlobalSettings.LoadCustomerSites()

        Return FailedPricelists

    End Function

    ''' <summary>
    ''' Changes Price in place, copying only the properties named in PropertyUpdates. Activation
    ''' flags are set first because web and vend fields are copied only when the price is active
    ''' after that step. For example, if WebPrice is listed but IsActiveWeb is not, and the price is
    ''' inactive on the web, WebPrice is left alone.
    ''' </summary>
    Private Sub ModifyProperty(ByVal MasterPrice As ProductPrice, _
                               ByVal PropertyUpdates As List(Of Properties), _
                               ByRef Price As ProductPrice)

        Dim plist As PriceList = Price.Pricelist

        Dim WebEnabled As Boolean = plist.IsWebEnabled
        Dim VendEnabled As Boolean = plist.IsVendEnabled
        'Whenever activating changes occur, check for the apropriate activation flags
        If WebEnabled Then
            'If the product is being activated, update all the web settings
            If PropertyUpdates.Contains(Properties.IsActiveWeb) Then Price.IsActiveWeb = MasterPrice.IsActiveWeb
            If Price.IsActiveWeb Then 'If the price has gotten activated
                If PropertyUpdates.Contains(Properties.WebPrice) Then Price.WebPrice = MasterPrice.WebPrice
                If PropertyUpdates.Contains(Properties.WebTaxable) Then Price.WebTaxable = MasterPrice.WebTaxable
                If PropertyUpdates.Contains(Properties.WebTaxable2) Then Price.WebTaxable2 = MasterPrice.WebTaxable2
                If PropertyUpdates.Contains(Properties.WebTaxable3) Then Price.WebTaxable3 = MasterPrice.WebTaxable3
                If PropertyUpdates.Contains(Properties.WebTaxable4) Then Price.WebTaxable4 = MasterPrice.WebTaxable4
                If PropertyUpdates.Contains(Properties.WebMarkupPercent) Then Price.WebMarkupPercent = MasterPrice.WebMarkupPercent
            End If
        End If

        If VendEnabled Then
            If PropertyUpdates.Contains(Properties.IsActiveVend) Then Price.IsActiveVend = MasterPrice.IsActiveVend
            If Price.IsActiveVend Then 'If the price has gotten activated
                If PropertyUpdates.Contains(Properties.VendPrice) Then Price.VendPrice = MasterPrice.VendPrice
                If PropertyUpdates.Contains(Properties.VendMarkupPercent) Then Price.VendMarkupPercent = MasterPrice.VendMarkupPercent
            End If
        End If

        If PropertyUpdates.Contains(Properties.IsActive) Then Price.IsActive = MasterPrice.IsActive
        If PropertyUpdates.Contains(Properties.OutOfStock) Then Price.OutOfStock = MasterPrice.OutOfStock
        If PropertyUpdates.Contains(Properties.SitePrice) Then Price.SitePrice = MasterPrice.SitePrice
        If PropertyUpdates.Contains(Properties.ResidentPrice) Then Price.ResidentPrice = MasterPrice.ResidentPrice

        If PropertyUpdates.Contains(Properties.IsTaxable) Then Price.IsTaxable = MasterPrice.IsTaxable
        If PropertyUpdates.Contains(Properties.IsTaxable2) Then Price.IsTaxable2 = MasterPrice.IsTaxable2
        If PropertyUpdates.Contains(Properties.IsTaxable3) Then Price.IsTaxable3 = MasterPrice.IsTaxable3
        If PropertyUpdates.Contains(Properties.IsTaxable4) Then Price.IsTaxable4 = MasterPrice.IsTaxable4

        If PropertyUpdates.Contains(Properties.MarkupPercent) Then Price.MarkupPercent = MasterPrice.MarkupPercent

        ' With SeparateExemptions on, TaxExemptAmount is copied only when it is listed. With it
        ' off, TaxExemptAmount follows ExemptAmount instead, so listing TaxExemptAmount alone has
        ' no effect.
        If PropertyUpdates.Contains(Properties.TaxExemptAmount) AndAlso plist.SeparateExemptions Then 'Only update exempts if the pricelist uses separate exempts
            Price.TaxExemptAmount = MasterPrice.TaxExemptAmount
        End If
        If PropertyUpdates.Contains(Properties.ExemptAmount) Then
            Price.ExemptAmount = MasterPrice.ExemptAmount
            If plist.SeparateExemptions = False Then Price.TaxExemptAmount = MasterPrice.ExemptAmount
        End If
        If PropertyUpdates.Contains(Properties.CommissionableAmount) Then Price.CommissionableAmount = MasterPrice.CommissionableAmount
        If PropertyUpdates.Contains(Properties.TaxRatePercent) Then Price.TaxRatePercent = MasterPrice.TaxRatePercent

        If PropertyUpdates.Contains(Properties.IsAutoPrice) Then Price.IsAutoPrice = MasterPrice.IsAutoPrice
        If PropertyUpdates.Contains(Properties.IsIndigent) Then Price.IsIndigent = MasterPrice.IsIndigent
        If PropertyUpdates.Contains(Properties.Picklist) Then Price.PickList = MasterPrice.PickList
        If PropertyUpdates.Contains(Properties.Mass) Then Price.Mass = MasterPrice.Mass
        If PropertyUpdates.Contains(Properties.Volume) Then Price.Volume = MasterPrice.Volume

        'If sites try to set different web/vend prices, override it for non-manual pricelists
        If plist.MarkupMethod <> PriceList.MarkupMethodEnum.ManualWithCommissionTax OrElse plist.IsWebEnabled OrElse plist.IsVendEnabled Then
            ' And and AndAlso group left to right here, so SitePrice is reset only when it differs
            ' from ResidentPrice, the option disallows the difference, and the list is web- or
            ' vend-enabled. For example, a site price of 2.50 and a resident price of 2.00 on a
            ' web-enabled list gives a site price of 2.00.
            If Price.SitePrice <> Price.ResidentPrice And Not GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists AndAlso (plist.IsWebEnabled OrElse plist.IsVendEnabled) Then
                Price.SitePrice = Price.ResidentPrice
            End If
        End If

        If WebEnabled Then
            ' These checks run after all copying, using the final ResidentPrice. For example, a
            ' web price of 0 with a resident price of 1.75 becomes 1.75, while a web price of 0
            ' with a resident price of 0 stays 0.
            If Price.WebPrice = 0 AndAlso Price.WebPrice <> Price.ResidentPrice Then Price.WebPrice = Price.ResidentPrice  'Prevent $0.00 web prices unless the resident price is $0, which happens to web restrictions
        End If
        If VendEnabled Then
            If Price.VendPrice = 0 AndAlso Price.VendPrice <> Price.ResidentPrice Then Price.VendPrice = Price.ResidentPrice  'Prevent $0.00 vend prices
        End If

    End Sub

    ''' <summary>
    ''' Exports in three passes. Customers whose detail names this price list get the price list,
    ''' vending machines and credit reasons exported, and their IDs are recorded. Customers with it
    ''' as a bulk price list get only vendor products exported, and are not recorded. Remaining
    ''' customers with active vending machines on the list get their vending machines exported.
    ''' </summary>
    Private Sub ExportUpdatedPricelist(ByVal UpdatedPricelist As PriceList)

        'Exports to customers that have explicit overrides, for one or all items in the pricelist
        Dim CustomerDetails As New CustomerDetailList
        CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, UpdatedPricelist.PriceListID)

        Dim Entities As New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, CustomerDetails.BuildList(CustomerDetailList.BuildListEnum.CustomerID))

        Dim House As FinancialEntity
        Dim ExportedCustomerIDs As New List(Of Integer)

        For Each aCustomerDetail As CustomerDetail In CustomerDetails
            Dim aFE As FinancialEntity = Entities.Find(aCustomerDetail.EntityID)
            ' A customer detail with no loaded financial entity is skipped without error.
            If IsNothing(aFE) Then Continue For
            House = aFE
            House.ExportCustomerPriceList(aCustomerDetail, UpdatedPricelist)
            House.ExportCustomerVendingMachines()
            House.ExportCustomerCreditReasons()
            ' Recorded so that the vending machine pass below does not export this customer's
            ' machines a second time.
            ExportedCustomerIDs.Add(House.EntityID)
        Next

        'Exports to customers that have bulk pricelist overrides, for only one or all items in the pricelist
        CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByBulkPriceListID, UpdatedPricelist.PriceListID)
        ' The entity list is reloaded with clearing for the bulk-override customers, so lookups in
        ' this pass see only them.
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, CustomerDetails.BuildList(CustomerDetailList.BuildListEnum.CustomerID))
        For Each aCustomerDetail As CustomerDetail In CustomerDetails
            Dim aFE As FinancialEntity = Entities.Find(aCustomerDetail.EntityID)
            If IsNothing(aFE) Then Continue For
            House = aFE
            House.ExportCustomerVendorProducts(aCustomerDetail, UpdatedPricelist)
        Next

        'Exports to other vending customers using the pricelist who aren't otherwise overridden
        Dim VMs As New VendingMachineList
        VMs.DBFind(True, VendingMachineList.DBFindEnum.ActiveByPricelistID, UpdatedPricelist.PriceListID)
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, VMs.BuildList(VendingMachineList.BuildListEnum.Customers))
        For Each aVM As VendingMachine In VMs
            ' A customer already exported in the first pass is skipped.
            If ExportedCustomerIDs.Where(Function(C) C = aVM.CustomerID).Count > 0 Then Continue For 'If we've already exported this customer
            Dim aFE As FinancialEntity = Entities.Find(aVM.CustomerID)
            If IsNothing(aFE) Then Continue For
            House = aFE
            House.ExportCustomerVendingMachines()
            ' Recording the ID here means a customer with several machines on this price list is
            ' exported only once.
            ExportedCustomerIDs.Add(aVM.CustomerID)
        Next

    End Sub
End Class
