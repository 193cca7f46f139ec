' Creates two stocked, priced products, opens the kiosk for a new resident, orders two of each
' through the kiosk's buttons and checks the saved preorders. Stocked saves each product, its
' stock at the first inventory location and its resident price on the onsite customer's price
' list. The site's products and customer sites are reloaded before the kiosk opens. The resident
' is identified by invoking the kiosk's private handler, and the orders control is then read from
' a private field and driven inside ScreenEntries.Watch, where any dialog is recorded in Seen and
' fails the test. The default sale entity and onsite customer options are put back afterwards.
Imports System.Reflection

''' <summary>
''' The order kiosk (-ORDERKIOSK), which names no customer site: a resident who has identified
''' orders two products at the site's prices, shown on their buttons, and Save keeps the preorder.
''' </summary>
<Collection("Program")>
Public Class OrderKioskTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>A product stocked at the kiosk's inventory location, sold at the price on the list.</summary>
    Friend Shared Function Stocked(ByVal Name As String, ByVal Code As Integer, ByVal Prices As PriceList, ByVal Price As Integer) As Product
        ' The product is saved first so its ProductID can key the stock and price rows below.
        Dim p As Product = New ProductList().NewProduct
        p.OrderCode = Code
        p.ShortDescription = Name
        p.GroupID = 2
        p.IsActive = True
        p.DBNew()
        Dim Stock As InventoryProduct = New InventoryProductList().NewInventoryProduct
        Stock.ProductID = p.ProductID
        ' Takes the first inventory location, so the locations must be loaded and hold at least
        ' one; the test calls LoadInventoryLocations before this.
        Stock.InventoryID = Globals.GlobalSettings.InventoryLocations(0).EntityID
        Stock.IsOnsiteItem = True
        Stock.DBNew()
        Dim List As New ProductPriceList
        Dim pp As ProductPrice = List.NewProductPrice
        pp.PriceListID = Prices.PriceListID
        pp.ProductID = p.ProductID
        pp.ResidentPrice = Price
        pp.IsActive = True
        ' The price was created from this list, so saving the list stores it.
        List.DBUpdate()
        Return p
    End Function

    <Fact>
    Public Sub AResidentOrdersTwoProductsAtTheSitesPricesAndThePreorderIsSaved()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SaleEntityID As Long = Options.DefaultSaleEntityID, OnsiteCustomerID As Long = Options.OnsiteCustomerID
        ProductOrderScreenTests.SetUpCommissary()
        Globals.GlobalSettings.LoadInventoryLocations()
        Dim Prices As PriceList = Globals.GlobalSettings.OnsiteCustomer.GetPricelist
        ' Two consecutive free order codes: SOAP gets Code and COMB gets Code + 1.
        Dim Code As Integer = CommissaryCycleTests.FreeCode(2)
        Dim Soap As Product = Stocked("SOAP", Code, Prices, 125), Comb As Product = Stocked("COMB", Code + 1, Prices, 60)
        ' Reloaded after the products and prices are saved so the kiosk finds them.
        Globals.GlobalSettings.LoadSiteProducts()
        Globals.GlobalSettings.LoadCustomerSites()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("KSK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Kiosk As New frmKioskMain
        TFGlobals.MainKioskForm = Kiosk
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Dim Orders As ucKioskOrders = Nothing
            Window.Watch(Sub()
                             Kiosk.Show()
                             ' The private handler runs as if the resident had identified himself;
                             ' the orders control is read only after this call.
                             GetType(frmKioskMain).GetMethod("_KioskPickInmate_EntityFound", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Kiosk, {Resident})
                             Orders = DirectCast(GetType(frmKioskMain).GetField("_KioskOrders", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Kiosk), ucKioskOrders)
                             ' Add Item shows the product buttons; a product's button, the keypad's 2 and Enter order it.
                             For Each Item In {Soap, Comb}
                                 MainWindowTests.Find(Of Button)(Orders, "cmbAddItem").PerformClick()
                                 MainWindowTests.Find(Of Button)(Orders, "btn" & Item.ProductID).PerformClick()
                                 ' The keypad's 2 sets the quantity before Enter adds the line.
                                 MainWindowTests.Find(Of Button)(Orders, "num2").PerformClick()
                                 MainWindowTests.Find(Of Button)(Orders, "cmdEnter").PerformClick()
                             Next
                         End Sub)
            Assert.Empty(Seen)
            Assert.Equal({"SOAP   " & MoneyFormat(125), "COMB   " & MoneyFormat(60)}, {Soap, Comb}.Select(Function(p) MainWindowTests.Find(Of Button)(Orders, "btn" & p.ProductID).Text))
            ' Two of each product: 2 × 125 + 2 × 60 = 370.
            Assert.Equal(MoneyFormat(370), MainWindowTests.Find(Of Control)(Orders, "lblSubtotal").Text)
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Orders, "cmdSave").PerformClick())
            Dim Saved As New PreorderList
            Saved.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Resident.EntityID)
            ' Both sides are sorted, so the check does not depend on the order the preorders are
            ' read in.
            Assert.Equal({Soap.ProductID, Comb.ProductID}.OrderBy(Function(i) i), Saved.Cast(Of Preorder).Select(Function(p) p.ProductID).OrderBy(Function(i) i))
            Assert.All(Saved.Cast(Of Preorder), Sub(p) Assert.Equal(2, p.Quantity))
        Finally
            Kiosk.Dispose()
            Window.Close()
            ' The options are restored and the customer sites reloaded so later tests see the site
            ' as it was.
            Options.DefaultSaleEntityID = SaleEntityID
            Options.OnsiteCustomerID = OnsiteCustomerID
            Globals.GlobalSettings.LoadCustomerSites()
        End Try
    End Sub

End Class
