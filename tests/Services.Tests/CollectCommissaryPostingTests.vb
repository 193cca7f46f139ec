Imports System.Reflection

''' <summary>
''' The service's collect commissary posting (Options › Collect Commissary, a posting restriction
''' auto-posting today) against the maker's collect commissary service stand-in
''' (stubs/CollectCommissaryService, at the CollectCommissaryServiceEndpoint option): each minute's
''' work (ProcessTasks, run here as the minute timer runs it) starts the posting and moves it on
''' one state.
''' </summary>
Public Class CollectCommissaryPostingTests
    Implements IClassFixture(Of ServiceSiteFixture)

    Private ReadOnly _Fixture As ServiceSiteFixture

    Public Sub New(ByVal Fixture As ServiceSiteFixture)
        _Fixture = Fixture
    End Sub

    ''' <summary>
    ''' Two residents' families order for them on the web; only the first family has funds on hold
    ''' (the test's own call on the stand-in); the second resident has an order of his own (a posting
    ''' starts only for residents' own orders). The posting goes through each of its states to
    ''' Complete: the first resident's web order is
    ''' posted on the posting's collect invoice and charged to his family's hold, and its receipt
    ''' line reaches the service; the second family's order is not taken, and his own order is
    ''' posted locally, charged to no hold.
    ''' </summary>
    <Fact>
    Public Sub ThePostingRunsToItsEndAndPostsTheOrderTheFamilysHeldFundsPayFor()
        _Fixture.LogIn()
        ' The commissary: a price list that prices the web, its customer site, the fund selling
        ' from the inventory location, and a product stocked there and sold on the web.
        Dim Location As FinancialEntity = Globals.GlobalSettings.InventoryLocations(0)
        Dim Prices As New PriceList With {.Name = "Collect Store", .MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax, .IsActive = True}
        Prices.DBNew()
        Dim Site As FinancialEntity = LockdownServiceTests.NewEntity("Collect Store", FinancialEntity.EntityGroupEnum.CustomerSite)
        Site.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Detail As New CustomerDetail With {.EntityID = Site.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()
        Dim Fund As FinancialEntity = LockdownServiceTests.NewEntity("Collect Fund", FinancialEntity.EntityGroupEnum.SiteFund)
        Fund.CustomerID = Site.EntityID
        Fund.InventoryID = Location.EntityID
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Soap As Product = New ProductList().NewProduct
        Soap.OrderCode = 3306
        Soap.ShortDescription = "COLLECT SOAP"
        Soap.IsActive = True
        Soap.DBNew()
        Dim Stocked As InventoryProduct = New InventoryProductList().NewInventoryProduct
        Stocked.ProductID = Soap.ProductID
        Stocked.InventoryID = Location.EntityID
        Stocked.DBNew()
        Dim Price As New ProductPrice With {.PriceListID = Prices.PriceListID, .ProductID = Soap.ProductID, .SitePrice = 300, .ResidentPrice = 300, .WebPrice = 300, .IsActive = True, .IsActiveWeb = True, .IsTaxable = False}
        Price.DBNew()
        ' Today's posting restriction, for every resident, auto-posting from midnight.
        Dim Autopost As Restriction = New RestrictionList().NewRestriction
        With Autopost
            .Name = "Collect Posting"
            .FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
            .IsActive = True
            .AutoPostEnabled = True
            .UseAlternatePostTime = True
            .AlternatePostTime = Date.Today
            .IsActiveSunday = True : .IsActiveMonday = True : .IsActiveTuesday = True : .IsActiveWednesday = True : .IsActiveThursday = True : .IsActiveFriday = True : .IsActiveSaturday = True
            .AutoPostSunday = True : .AutoPostMonday = True : .AutoPostTuesday = True : .AutoPostWednesday = True : .AutoPostThursday = True : .AutoPostFriday = True : .AutoPostSaturday = True
            .DBNew()
        End With
        Dim Everyone As RestrictionRule = New RestrictionRuleList().NewRestrictionRule
        Everyone.RestrictionID = Autopost.RestrictionID
        Everyone.DBNew()

        Dim Service As New CollectCommissaryService.CollectCommissaryServer(0)
        With Globals.GlobalSettings.UserOptions
            .DefaultSaleEntityID = Fund.EntityID
            .OnsiteCustomerID = Site.EntityID
            .CollectCommissaryEnabled = True
            .CollectCommissaryServiceEndpoint = Service.Url
        End With
        Try
            Dim Held As FinancialEntity = OpenSite.OpenEntity("HELD" & New Random().Next(100000, 999999), FinancialEntity.EntityGroupEnum.Resident, 2000)
            Dim Unheld As FinancialEntity = OpenSite.OpenEntity("UNHELD" & New Random().Next(100000, 999999), FinancialEntity.EntityGroupEnum.Resident, 2000)
            _Fixture.LogIn()
            Dim Own As New PreorderList
            Own.AddPreorder(Soap, Unheld, Fund, Soap.OrderCode, 1, 0, False, Unheld.GetResidentPrices(Site), Site, Location.GetInventoryProducts)
            Own.DBUpdate()
            Service.Order(Held.GUIDRef, 501, "3306", 2)
            Service.Order(Unheld.GUIDRef, 502, "3306", 2)
            Service.PutOnHold(Held.GUIDRef, 501, 1000)

            ' Each minute's work of the service, until the posting is complete.
            Dim Minute As New LockdownService.LockdownService
            Dim States As New List(Of Posting.Statuses)
            Dim Current As Posting = Nothing
            For i As Integer = 1 To 12
                GetType(LockdownService.LockdownService).GetMethod("ProcessTasks", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Minute, Nothing)
                Dim Postings As New PostingList
                Postings.DBFind(True, PostingList.DBFindEnum.MostRecentByFacilityIdAndType, Globals.GlobalSettings.CurrentFacility.FacilityID, Posting.Types.Collect)
                Current = Postings.Item(0)
                If States.Count = 0 OrElse States.Last <> Current.Status Then States.Add(Current.Status)
                If Current.Status = Posting.Statuses.Complete Then Exit For
            Next
            Assert.Equal(New Posting.Statuses() {Posting.Statuses.GettingCollectBalances, Posting.Statuses.ReadyToPostCollect, Posting.Statuses.SendingCollectPurchases,
                          Posting.Statuses.ReadyForLocalPost, Posting.Statuses.SendingCollectReceiptData, Posting.Statuses.Complete}, States.ToArray)

            ' The held family's order: posted on the posting's collect invoice, charged to its hold.
            Dim Lines As New InvoiceDetailList
            Lines.DBFind(True, InvoiceDetailList.DBFindEnum.ByPostingID, Current.PostingID)
            Dim WebLine As InvoiceDetail = Lines.Cast(Of InvoiceDetail).Single(Function(d) d.IsWebOrder)
            Assert.Equal(Held.EntityID, CLng(WebLine.OrderEntityID))
            Assert.Equal(501, WebLine.RemoteEntityID)
            Assert.Equal(2, WebLine.QtyShipped)
            Dim Charged As Xml.Linq.XElement = Service.Charged(Current.GuidRef).Single
            Dim Field As Func(Of Xml.Linq.XElement, String, String) = Function(x, Name) x.Elements.Single(Function(e) e.Name.LocalName = Name).Value
            Assert.Equal(Held.GUIDRef.ToString, Field(Charged, "ResidentGuid"))
            Assert.Equal("600", Field(Charged, "Amount"))
            Dim Receipt As Xml.Linq.XElement = Service.Receipts(Current.GuidRef).Single
            Assert.Equal(Held.GUIDRef.ToString, Field(Receipt, "ResidentGuid"))
            Assert.Equal("2", Field(Receipt, "Quantity"))
            ' The other family had nothing on hold: its order was not taken; his own order was
            ' posted locally.
            Assert.DoesNotContain(Lines.Cast(Of InvoiceDetail), Function(d) d.OrderEntityID = Unheld.EntityID AndAlso d.IsWebOrder)
            Own.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Unheld.EntityID)
            Assert.Equal(0, Own.Count)
        Finally
            Globals.GlobalSettings.UserOptions.CollectCommissaryEnabled = False
            Service.Dispose()
        End Try
    End Sub

End Class
