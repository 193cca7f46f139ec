''' <summary>
''' A resident's order taken and posted the way the resident orders screen does it: lines added
''' to the preorder list at the commissary fund's prices, then the fund's Invoice bills the
''' resident.
''' </summary>
Public Class ResidentOrderTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    Private Shared Function NewEntity(ByVal Name As String, ByVal Group As FinancialEntity.EntityGroupEnum) As FinancialEntity
        Dim e As FinancialEntity = New FinancialEntityList().NewEntity
        e.Name = Name
        e.EntityGroup = Group
        e.IsActive = True
        Return e
    End Function

    <Fact>
    Public Sub AResidentOrderIsPricedTaxedAndBilled()
        ' The set-up an administrator makes: an inventory location, a price list with the product
        ' stocked and priced with tax, the customer site on that price list, and the commissary fund
        ' selling from both.
        Dim Inventory As FinancialEntity = NewEntity("Warehouse", FinancialEntity.EntityGroupEnum.Inventory)
        Inventory.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)

        Dim Prices As New PriceList
        Prices.Name = "Housing"
        Prices.MarkupMethod = PriceList.MarkupMethodEnum.Manual
        Prices.IsActive = True
        Prices.DBNew()
        Dim Soap As New Product
        Soap.ShortDescription = "SOAP"
        Soap.OrderCode = 4411
        Soap.IsActive = True
        Soap.DBNew()
        Dim Price As New ProductPrice
        Price.PriceListID = Prices.PriceListID
        Price.ProductID = Soap.ProductID
        Price.ResidentPrice = 250
        Price.SitePrice = 250
        Price.TaxRate = 8000
        Price.IsActive = True
        Price.DBNew()
        Dim Stocked As New InventoryProduct
        Stocked.InventoryID = Inventory.EntityID
        Stocked.ProductID = Soap.ProductID
        Stocked.IsStocked = True
        Stocked.DBNew()

        Dim Site As FinancialEntity = NewEntity("Main Jail", FinancialEntity.EntityGroupEnum.CustomerSite)
        Site.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Detail As New CustomerDetail
        Detail.EntityID = Site.EntityID
        Detail.PriceListID = Prices.PriceListID
        Detail.DBNew()

        Dim Fund As FinancialEntity = NewEntity("Jail Store", FinancialEntity.EntityGroupEnum.SiteFund)
        Fund.CustomerID = Site.EntityID
        Fund.InventoryID = Inventory.EntityID
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = Fund.EntityID
        Globals.GlobalSettings.UserOptions.OnsiteCustomerID = Site.EntityID
        Globals.GlobalSettings.LoadSiteFunds()
        Globals.GlobalSettings.LoadCustomerSites()
        Globals.GlobalSettings.LoadInventoryLocations()
        Globals.GlobalSettings.LoadSiteProducts()

        Dim Resident As FinancialEntity = OpenSite.OpenEntity("ORD" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)

        ' The order screen: 3 soaps at the resident's prices, saved.
        Dim Order As New PreorderList
        Dim LineID As Long
        Dim Response As SetQuantityResponse = Order.AddPreorder(Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, "4411"), Resident, Fund, "4411", 3, LineID, 0, False,
                                                                 Resident.GetResidentPrices(Site), Site, True, Inventory.GetInventoryProducts)
        Assert.Equal(SetQuantityResponse.SetQuantityResponseType.NotLimited, Response.Type)
        Order.DBUpdate()

        ' Posted and billed now, as the resident orders screen does on OrderPosted.
        Dim TransactionID As Long = Fund.Invoice(Globals.GlobalSettings.Database, "", False, Date.Now, Date.Now, "", True, False, Fund.EntityID, Globals.GlobalSettings.UserOptions.FinalizeAfterImmediateOnsitePost(""), Nothing, Nothing, Resident.EntityID, Resident.PrimaryBankAccountID, False, False, -1)

        ' 3 x 2.50 = 7.50 with 8% tax of 0.60 leaves 20.00 - 8.10.
        Assert.Equal(2000L - 810L, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Dim Posted As New TransactionList
        Posted.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        Dim Lines As New InvoiceDetailList
        Lines.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Posted(0).InvoiceID)
        Assert.Equal(1, Lines.Count)
        Assert.Equal(Soap.ProductID, Lines(0).ProductID)
        Assert.Equal(3, Lines(0).QtyShipped)
        Assert.Equal(250, Lines(0).ResidentPrice)
    End Sub

End Class
