''' <summary>
''' The commissary, inventory, customer, vendor and order entries of the main window, each opening
''' its screen.
''' </summary>
<Collection("Program")>
Public Class InventoryScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub EachInventoryCustomerVendorAndOrderEntryOpensItsScreen()
        Dim Window As New ScreenEntries
        Try
            Dim Failed As List(Of String) = Window.Failures({
                "E|INVSiteOrders|ucINVCustomerOrders", "M|CustomerOrders|ucINVCustomerOrders",
                "E|INVSitePrices|ucINVPriceLists", "M|Customer Prices|ucINVPriceLists",
                "E|INVSites|ucINVCustomers", "M|Customers|ucINVCustomers",
                "E|InventoryAdjust|ucINVAdjustments", "M|InventoryAdjust|ucINVAdjustments",
                "E|Products|ucINVProducts", "M|Products|ucINVProducts",
                "E|INVPurchase|ucPurchaseOrderEdit", "M|PurchaseOrder|ucPurchaseOrderEdit",
                "E|INVReceive|ucPurchaseOrder", "M|PurchaseOrderReceive|ucPurchaseOrder",
                "E|Credit Orders|ucResidentOrders", "E|Edit Orders|ucResidentOrders",
                "E|Menus|ucMenuPrint",
                "M|Inventories|ucINVInventories", "M|Assign Orders|ucOrderTracking",
                "M|Reorder Points|ucINVReorderPoints",
                "M|EditVendLocations|frmVendingLocationList",
                "M|VendorPriceCompare|frmINVVendorCompareReport", "M|Vendor Purchase Guide|frmINVVendorCompareReport",
                "M|Vendors|ucINVVendorList", "E|InventoryReports|ucINVPrinting", "M|InventoryReports|ucINVPrinting"})
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>Two products stocked at a new location: the reorder report of Inventory › Reports lists them with their stock.</summary>
    <Fact>
    Public Sub InventoryReportsListTheProductsStockedAtTheLocation()
        Dim Name As String = "IR" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Location As FinancialEntity = New FinancialEntityList().NewEntity
        Location.Name = "Store " & Name
        Location.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
        Location.IsActive = True
        Location.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Stock As New InventoryDetailList
        Dim Code As Integer = New Random().Next(100000, 900000)
        For i As Integer = 0 To 1
            Dim p As Product = New ProductList().NewProduct
            p.OrderCode = Code + i
            p.ShortDescription = {"SOAP ", "COMB "}(i) & Name
            p.IsActive = True
            p.GroupID = Globals.GlobalSettings.SiteProductGroups(0).GroupID
            p.DBNew()
            Dim ip As InventoryProduct = New InventoryProductList().NewInventoryProduct
            ip.ProductID = p.ProductID
            ip.InventoryID = Location.EntityID
            ip.QtyReorder = 50
            ip.DBNew()
            Dim d As InventoryDetail = Stock.NewInventoryDetail
            d.ProductID = p.ProductID
            d.ProductOrderCode = p.OrderCode
            d.SalePiecesPerUnit = 1
            d.UnitsReceived = 17 + i
        Next
        Stock.InventoryAdjustment(Transaction.InventoryAdjustType.iatIncBeg, Globals.GlobalSettings.Database, Nothing, Location, 0, "", Now, Now, "", 0, 0)

        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "InventoryReports"))
            Dim Screen As Control = Window.TopScreen()
            Dim Locations As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbInventoryLocations")
            Locations.SelectedIndex = Enumerable.Range(0, Locations.Items.Count).First(Function(i) CType(Locations.Items(i).DataValue, FinancialEntity).EntityID = Location.EntityID)
            MainWindowTests.Find(Of CheckBox)(Screen, "chkInventoryReorder").Checked = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Dim Text As String = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Assert.True(Text Like "*SOAP " & Name & " *17*50*COMB " & Name & " *18*50*", Text)
        Finally
            Window.Close()
        End Try
    End Sub

End Class
