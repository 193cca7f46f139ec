''' <summary>
''' The service's automatic order posting (Options › Orders, automatic order posting Full Auto, at
''' a posting time now past today): its minute work posts the orders left unposted.
''' </summary>
Partial Public Class LockdownServiceTests

    Friend Shared Function NewEntity(ByVal Name As String, ByVal Group As FinancialEntity.EntityGroupEnum) As FinancialEntity
        Dim e As FinancialEntity = New FinancialEntityList().NewEntity
        e.Name = Name
        e.EntityGroup = Group
        e.IsActive = True
        Return e
    End Function

    <Fact>
    Public Sub TheMinuteWorkPostsTheOrdersLeftUnpostedAtTheAutomaticPostingTime()
        _Fixture.LogIn()
        ' The commissary: the store's price list and customer site, its fund selling from the
        ' inventory location, and a product stocked there and priced on the list.
        Dim Location As FinancialEntity = Globals.GlobalSettings.InventoryLocations(0)
        Dim Prices As New PriceList With {.Name = "Auto Store", .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Site As FinancialEntity = NewEntity("Auto Store", FinancialEntity.EntityGroupEnum.CustomerSite)
        Site.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Detail As New CustomerDetail With {.EntityID = Site.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()
        Dim Fund As FinancialEntity = NewEntity("Auto Fund", FinancialEntity.EntityGroupEnum.SiteFund)
        Fund.CustomerID = Site.EntityID
        Fund.InventoryID = Location.EntityID
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Soap As Product = New ProductList().NewProduct
        Soap.OrderCode = 2205
        Soap.ShortDescription = "AUTO SOAP"
        Soap.IsActive = True
        Soap.DBNew()
        Dim Stocked As InventoryProduct = New InventoryProductList().NewInventoryProduct
        Stocked.ProductID = Soap.ProductID
        Stocked.InventoryID = Location.EntityID
        Stocked.DBNew()
        Dim Price As New ProductPrice With {.PriceListID = Prices.PriceListID, .ProductID = Soap.ProductID, .ResidentPrice = 300, .IsActive = True, .IsTaxable = False}
        Price.DBNew()
        With Globals.GlobalSettings.UserOptions
            .DefaultSaleEntityID = Fund.EntityID
            .OnsiteCustomerID = Site.EntityID
        End With
        Globals.GlobalSettings.LoadSiteFunds()
        Globals.GlobalSettings.LoadCustomerSites()

        ' A resident's order of two, saved and left unposted.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("AUTO" & New Random().Next(100000, 999999), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Order As New PreorderList
        Dim Added As SetQuantityResponse = Order.AddPreorder(Soap, Resident, Fund, Soap.OrderCode, 2, 0, False, Resident.GetResidentPrices(Site), Site, Location.GetInventoryProducts)
        Assert.Equal(SetQuantityResponse.SetQuantityResponseType.NotLimited, Added.Type)
        Order.DBUpdate()
        Order.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Resident.EntityID)
        Assert.Equal(1, Order.Count)

        ' Full automatic posting at a time today, now past.
        With Globals.GlobalSettings.UserOptions
            .AutoOrderPostingSetting = UserOptions.AutoOrderPosting.FullAuto
            .AutoOrderPostingDate = Date.Now
        End With
        Try
            Dim Until As Date = Date.Now.AddSeconds(150)
            Do
                Threading.Thread.Sleep(2000)
                Order.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Resident.EntityID)
            Loop Until Order.Count = 0 OrElse Date.Now > Until
            Assert.Equal(0, Order.Count)
            Dim Residents As New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID, Nothing, Nothing)
            Assert.Equal(2000 - 600, Residents.Item(0).GetPrimaryAccountBalance())
            ' The next posting is a week on.
            Assert.True(Globals.GlobalSettings.UserOptions.AutoOrderPostingDate > Date.Now.AddDays(6))
        Finally
            Globals.GlobalSettings.UserOptions.AutoOrderPostingSetting = UserOptions.AutoOrderPosting.None
        End Try
    End Sub

End Class
