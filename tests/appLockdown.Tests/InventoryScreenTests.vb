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

    ''' <summary>
    ''' Two products stocked at a new location, a third made since (not stocked there): Inventory ›
    ''' Reports lists each stocked product once, a line each, on the reorder and status reports, and
    ''' the item details of the first show its stock on hand after its receipt.
    ''' </summary>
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
        Dim Soap As Product = Nothing
        For i As Integer = 0 To 2
            Dim p As Product = New ProductList().NewProduct
            p.OrderCode = Code + i
            p.ShortDescription = {"SOAP ", "ELSEWHERE ", "COMB "}(i) & Name
            p.IsActive = True
            p.GroupID = Globals.GlobalSettings.SiteProductGroups(0).GroupID
            p.DBNew()
            If i = 0 Then Soap = p
            If i = 1 Then Continue For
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
            ' Each report's lines of the products, spaces collapsed and the order code left out.
            Dim Lines As New Dictionary(Of String, String())
            For Each Report As String In {"chkInventoryReorder", "chkInventoryStatus", "chkItemDetails"}
                Window.Watch(Sub() ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "InventoryReports"))
                Dim Screen As Control = Window.TopScreen()
                Dim Locations As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbInventoryLocations")
                Locations.SelectedIndex = Enumerable.Range(0, Locations.Items.Count).First(Function(i) CType(Locations.Items(i).DataValue, FinancialEntity).EntityID = Location.EntityID)
                Dim Products As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbProduct")
                Products.SelectedIndex = Enumerable.Range(0, Products.Items.Count).First(Function(i) CType(Products.Items(i).DataValue, Product).ProductID = Soap.ProductID)
                MainWindowTests.Find(Of CheckBox)(Screen, Report).Checked = True
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                Lines(Report) = MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.SelectMany(Function(Page) Page.GetText().Split(CChar(vbLf))) _
                    .Where(Function(l) (l.Contains(Name) AndAlso Not l.Contains("Store")) OrElse l.Contains("ItemAdj")).Select(Function(l) Text.RegularExpressions.Regex.Replace(l.Trim, "^\d+ +| +(?= )", "")).ToArray
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            Assert.Equal({"SOAP " & Name & " 17 50", "COMB " & Name & " 19 50"}, Lines("chkInventoryReorder"))
            Assert.Equal({"SOAP " & Name & " Active", "COMB " & Name & " Active"}, Lines("chkInventoryStatus"))
            Assert.Matches("ItemAdj .* 17 17(\.0+)? 0$", Lines("chkItemDetails").Single(Function(l) l.Contains("ItemAdj")))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A new kit part whose quantity is no number: Save refuses it, and Close then leaves the kit
    ''' without the part.
    ''' </summary>
    <Fact>
    Public Sub AKitPartRefusedForItsQuantityIsNotKeptOnClose()
        Dim Code As Integer = New Random().Next(100000, 900000)
        Dim Made As New List(Of Product)
        For Each Name As String In {"KIT ", "PART "}
            Dim p As Product = New ProductList().NewProduct
            p.OrderCode = Code + Made.Count
            p.ShortDescription = Name & Code
            p.IsActive = True
            p.GroupID = Globals.GlobalSettings.SiteProductGroups(0).GroupID
            p.DBNew()
            Made.Add(p)
        Next
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Dim Kit As New frmINVKitProducts
        Dim Stage As Integer = 0
        Try
            Kit.ProductID = Made(0).ProductID
            Kit.Start()
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmINVKitProducts Then
                                      If Stage = 0 Then
                                          Stage = 1
                                          f.BeginInvoke(New Action(AddressOf MainWindowTests.Find(Of Button)(f, "cmdNew").PerformClick))
                                      End If
                                      Return Stage < 3
                                  ElseIf TypeOf f Is frmINVKitEdit Then
                                      If Stage = 1 Then
                                          Stage = 2
                                          Dim Choices As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbProduct")
                                          Choices.SelectedItem = Choices.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CInt(i.DataValue) = Made(1).ProductID)
                                          MainWindowTests.Find(Of Control)(f, "txtQty").Text = "two"
                                          f.BeginInvoke(New Action(Sub()
                                                                       MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick()
                                                                       MainWindowTests.Find(Of Button)(f, "CmdClose").PerformClick()
                                                                       Stage = 3
                                                                   End Sub))
                                      End If
                                      Return True
                                  End If
                                  Return ReportScreenTests.Record(Messages)(f)
                              End Function
            Window.Watch(Sub() Kit.ShowDialog())
            Assert.Equal(3, Stage)
            Assert.Contains("valid quantity", Assert.Single(Messages))
            Dim Parts As KitProductsList = DirectCast(GetType(frmINVKitProducts).GetProperty("KitProducts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Kit), KitProductsList)
            Assert.Empty(Parts.Cast(Of KitProducts))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
