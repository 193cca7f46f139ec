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
    ''' On an onsite store taxing its goods at 10 %, the families of two residents hold funds for
    ''' them (the test's own calls on the stand-in), and each resident has an order of his own. The
    ''' first resident's families order for him on the web: one's hold covers the order, the
    ''' other's covers the goods but not the tax. The second resident's family holds funds with no
    ''' order: a collect allowance. The posting goes through each of its states to Complete: the
    ''' covered web order is charged to its family's hold and not to the resident; the one its hold
    ''' can't cover is reset, neither billed nor taken from stock; the first resident's own order
    ''' is paid from his balance, not settled against a hold; the second's is bought from his
    ''' allowance, charged to that family's hold.
    ''' </summary>
    <Fact>
    Public Sub ThePostingRunsToItsEndAndChargesTheFamiliesHoldsForWhatTheyFund()
        _Fixture.LogIn()
        ' The commissary: a price list that prices the web, its customer site, the fund selling
        ' from the inventory location, and a product stocked there and sold on the web.
        Dim Location As FinancialEntity = Globals.GlobalSettings.InventoryLocations(0)
        Dim Prices As New PriceList With {.Name = "Collect Store", .MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax, .IsActive = True}
        Prices.DBNew()
        Dim Site As FinancialEntity = LockdownServiceTests.NewEntity("Collect Store", FinancialEntity.EntityGroupEnum.CustomerSite)
        Site.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Detail As New CustomerDetail With {.EntityID = Site.EntityID, .PriceListID = Prices.PriceListID, .TaxRate = 10000}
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
        Stocked.IsOnsiteItem = True
        Stocked.DBNew()
        Dim Price As New ProductPrice With {.PriceListID = Prices.PriceListID, .ProductID = Soap.ProductID, .SitePrice = 300, .ResidentPrice = 300, .WebPrice = 300, .IsActive = True, .IsActiveWeb = True, .IsTaxable = True}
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
            .EnableOnsiteInventory = True
            .CollectCommissaryEnabled = True
            .CollectCommissaryServiceEndpoint = Service.Url
        End With
        ' The store's tax on its list's taxable prices.
        Detail.UpdateOnsiteTaxRate()
        Try
            Dim Ordered As FinancialEntity = OpenSite.OpenEntity("ORDERED" & New Random().Next(100000, 999999), FinancialEntity.EntityGroupEnum.Resident, 2000)
            Dim Allowed As FinancialEntity = OpenSite.OpenEntity("ALLOWED" & New Random().Next(100000, 999999), FinancialEntity.EntityGroupEnum.Resident, 2000)
            _Fixture.LogIn()
            Dim Own As New PreorderList
            For Each Resident As FinancialEntity In {Ordered, Allowed}
                Own.AddPreorder(Soap, Resident, Fund, Soap.OrderCode, 1, 0, False, Resident.GetResidentPrices(Site), Site, Location.GetInventoryProducts)
            Next
            Own.DBUpdate()
            Service.Order(Ordered.GUIDRef, 501, "3306", 2)
            Service.PutOnHold(Ordered.GUIDRef, 501, 1000)
            Service.Order(Ordered.GUIDRef, 502, "3306", 2)
            Service.PutOnHold(Ordered.GUIDRef, 502, 600)
            Service.PutOnHold(Allowed.GUIDRef, 503, 500)
            Dim OnHand = Function()
                             Dim Accounts As New AccountList
                             Accounts.DBFindInventoryAccounts(True, 0, Location.EntityID)
                             Return Soap.GetQtyOnHand(Accounts, Location, Now.AddMinutes(1))
                         End Function
            Dim Stock As Integer = OnHand()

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

            ' Each line: whose, funded by whom, web or own, shipped; the 2 soaps on the hold that
            ' couldn't cover their tax were reset.
            Dim Lines As New InvoiceDetailList
            Lines.DBFind(True, InvoiceDetailList.DBFindEnum.ByPostingID, Current.PostingID)
            Assert.Equal({"A 0 False 1", "A 501 True 2", "A 502 True 0", "B 503 False 1"},
                         Lines.Cast(Of InvoiceDetail).Select(Function(d) If(d.OrderEntityID = Ordered.EntityID, "A", "B") & " " & d.RemoteEntityID & " " & d.IsWebOrder & " " & d.QtyShipped).OrderBy(Function(x) x).ToArray)
            ' The holds charged: the covered web order and the allowance's purchase, with tax.
            Dim Field As Func(Of Xml.Linq.XElement, String, String) = Function(x, Name) x.Elements.Single(Function(e) e.Name.LocalName = Name).Value
            Assert.Equal({"501 660 " & Ordered.GUIDRef.ToString, "503 330 " & Allowed.GUIDRef.ToString},
                         Service.Charged(Current.GuidRef).Select(Function(c) Field(c, "RemoteEntityID") & " " & Field(c, "Amount") & " " & Field(c, "ResidentGuid")).OrderBy(Function(x) x).ToArray)
            Assert.Equal({"501 2", "502 0", "503 1"}, Service.Receipts(Current.GuidRef).Select(Function(r) Field(r, "RemoteEntityID") & " " & Field(r, "Quantity")).OrderBy(Function(x) x).ToArray)
            ' The first resident paid for his own soap only; the second nothing; 4 soaps left stock.
            Dim Residents As New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, "(" & Ordered.EntityID & "," & Allowed.EntityID & ")", Nothing, Nothing)
            Assert.Equal({2000L - 330, 2000L}, {Ordered, Allowed}.Select(Function(r) CLng(Residents.Find(r.EntityID).GetPrimaryAccountBalance)))
            Assert.Equal(Stock - 4, OnHand())
        Finally
            Globals.GlobalSettings.UserOptions.CollectCommissaryEnabled = False
            Globals.GlobalSettings.UserOptions.EnableOnsiteInventory = False
            Service.Dispose()
        End Try
    End Sub

End Class
