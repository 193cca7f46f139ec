''' <summary>
''' The commissary, inventory, customer, vendor and order entries of the main window, each opening
''' its screen.
''' </summary>
<Collection("Program")>
Public Class InventoryScreenTests

    ''' <summary>
    ''' The constructor only takes the xUnit collection fixture of the "Program" collection, so
    ''' every test here runs against the one shared fixture; the parameter itself is unused.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub EachInventoryCustomerVendorAndOrderEntryOpensItsScreen()
        ' Each test opens its own ScreenEntries and closes it in Finally, so a failed assertion
        ' still closes the window before the next test in the collection runs.
        Dim Window As New ScreenEntries
        Try
            ' Each string holds three bar-separated fields: a one-letter tag, an entry name and
            ' the type name of the screen that entry must open. Failures returns one message per
            ' entry that fails, so a single run reports every mismatch instead of stopping at the
            ' first one.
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
            ' An empty list passes; otherwise the assertion message puts each failure on its own
            ' line.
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
        ' "IR" plus the first six hex digits of a new GUID, upper-cased (for example "IR3FA9C2"),
        ' marks this run's products so their lines can be picked out of reports that also list
        ' other data.
        Dim Name As String = "IR" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Location As FinancialEntity = New FinancialEntityList().NewEntity
        Location.Name = "Store " & Name
        Location.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
        Location.IsActive = True
        ' After OpenEntity, Location.EntityID is the key that the InventoryProduct rows and the
        ' location combo lookup below match on.
        Location.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Stock As New InventoryDetailList
        ' Next's upper bound is exclusive, so the base lies in 100000..899999, and the three
        ' products get Code, Code+1 and Code+2 (for example 412000, 412001, 412002).
        Dim Code As Integer = New Random().Next(100000, 900000)
        Dim Soap As Product = Nothing
        ' i = 0 makes SOAP and stocks 17 units; i = 1 makes ELSEWHERE but skips the stocking
        ' steps; i = 2 makes COMB and stocks 17 + 2 = 19 units.
        For i As Integer = 0 To 2
            Dim p As Product = New ProductList().NewProduct
            p.OrderCode = Code + i
            p.ShortDescription = {"SOAP ", "ELSEWHERE ", "COMB "}(i) & Name
            p.IsActive = True
            ' Takes the first site product group, so at least one such group must exist or this
            ' index throws.
            p.GroupID = Globals.GlobalSettings.SiteProductGroups(0).GroupID
            p.DBNew()
            If i = 0 Then Soap = p
            If i = 1 Then Continue For
            Dim ip As InventoryProduct = New InventoryProductList().NewInventoryProduct
            ip.ProductID = p.ProductID
            ip.InventoryID = Location.EntityID
            ' This 50 is the last value the reorder report shows on each product's line, as in "17
            ' 50".
            ip.QtyReorder = 50
            ip.DBNew()
            Dim d As InventoryDetail = Stock.NewInventoryDetail
            d.ProductID = p.ProductID
            d.ProductOrderCode = p.OrderCode
            d.SalePiecesPerUnit = 1
            d.UnitsReceived = 17 + i
        Next
        ' The adjustment's return value is ignored here. The Stock helper below keeps it for the
        ' adjustment report test.
        Stock.InventoryAdjustment(Transaction.InventoryAdjustType.iatIncBeg, Globals.GlobalSettings.Database, Nothing, Location, 0, "", Now, Now, "", 0, 0)

        Dim Window As New ScreenEntries
        Try
            ' Each report's lines of the products, spaces collapsed and the order code left out.
            Dim Lines As New Dictionary(Of String, String())
            ' Each report gets its own trip through the screen. The loop's end closes every
            ' screen, so each pass starts again from the main window's explorer bar.
            For Each Report As String In {"chkInventoryReorder", "chkInventoryStatus", "chkItemDetails"}
                Window.Watch(Sub() ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "InventoryReports"))
                Dim Screen As Control = Window.TopScreen()
                Dim Locations As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbInventoryLocations")
                ' First throws if the new location is not in the combo, which fails the test at
                ' this point.
                Locations.SelectedIndex = Enumerable.Range(0, Locations.Items.Count).First(Function(i) CType(Locations.Items(i).DataValue, FinancialEntity).EntityID = Location.EntityID)
                Dim Products As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbProduct")
                ' The product combo is set to SOAP; of the three checked reports, only the item
                ' details assertion reads a single product's lines.
                Products.SelectedIndex = Enumerable.Range(0, Products.Items.Count).First(Function(i) CType(Products.Items(i).DataValue, Product).ProductID = Soap.ProductID)
                MainWindowTests.Find(Of CheckBox)(Screen, Report).Checked = True
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                ' Keeps the lines that name this run's products, plus the "ItemAdj" lines. Lines
                ' containing "Store" are dropped because the location's name also contains Name.
                ' Trim removes any carriage return left by splitting on line feed. The regex
                ' removes a leading number and its spaces (the order code), and removes each space
                ' that is followed by another space, so runs collapse to one: "412000  SOAP IRX
                ' 17    50" becomes "SOAP IRX 17 50".
                Lines(Report) = MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.SelectMany(Function(Page) Page.GetText().Split(CChar(vbLf))) _
                    .Where(Function(l) (l.Contains(Name) AndAlso Not l.Contains("Store")) OrElse l.Contains("ItemAdj")).Select(Function(l) Text.RegularExpressions.Regex.Replace(l.Trim, "^\d+ +| +(?= )", "")).ToArray
                ' Closes every screen on the display stack, not just the viewer, so the next pass
                ' opens the reports screen fresh.
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
            Next
            ' ELSEWHERE must be absent because it was never stocked at the location, and SOAP must
            ' come before COMB.
            Assert.Equal({"SOAP " & Name & " 17 50", "COMB " & Name & " 19 50"}, Lines("chkInventoryReorder"))
            Assert.Equal({"SOAP " & Name & " Active", "COMB " & Name & " Active"}, Lines("chkInventoryStatus"))
            ' Single requires exactly one ItemAdj line; it must end with 17, 17 (optionally
            ' followed by decimal zeros) and 0.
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
            ' Made.Count is 0 for the kit and 1 for the part, so the two products get Code and
            ' Code+1, and their descriptions are, for example, "KIT 412000" and "PART 412000".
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
            ' The kit's ProductID is set and Start is called before ShowDialog, so the form opens
            ' on the new kit.
            Kit.Start()
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmINVKitProducts Then
                                      If Stage = 0 Then
                                          Stage = 1
                                          ' BeginInvoke posts the click to the form's message
                                          ' loop, so it runs after this handler has returned and
                                          ' the form is showing.
                                          f.BeginInvoke(New Action(AddressOf MainWindowTests.Find(Of Button)(f, "cmdNew").PerformClick))
                                      End If
                                      ' The kit list form returns True until Stage reaches 3, then
                                      ' False.
                                      Return Stage < 3
                                  ElseIf TypeOf f Is frmINVKitEdit Then
                                      If Stage = 1 Then
                                          Stage = 2
                                          Dim Choices As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbProduct")
                                          ' Unlike the other product combos in this file, this
                                          ' combo's DataValue is the product ID itself, so it is
                                          ' compared with CInt rather than cast to Product.
                                          Choices.SelectedItem = Choices.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CInt(i.DataValue) = Made(1).ProductID)
                                          ' "two" is not a number, so Save must refuse the part
                                          ' and show a message.
                                          MainWindowTests.Find(Of Control)(f, "txtQty").Text = "two"
                                          ' Save and Close run in one posted action, and Stage
                                          ' becomes 3 only after both clicks have returned.
                                          f.BeginInvoke(New Action(Sub()
                                                                       MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick()
                                                                       MainWindowTests.Find(Of Button)(f, "CmdClose").PerformClick()
                                                                       Stage = 3
                                                                   End Sub))
                                      End If
                                      Return True
                                  End If
                                  ' Any other form, such as the message that Save shows, is
                                  ' recorded into Messages.
                                  Return ReportScreenTests.Record(Messages)(f)
                              End Function
            Window.Watch(Sub() Kit.ShowDialog())
            Assert.Equal(3, Stage)
            ' Exactly one message must be recorded, and it must contain "valid quantity".
            Assert.Contains("valid quantity", Assert.Single(Messages))
            ' KitProducts is a non-public instance property, so it is read through reflection to
            ' check the form's in-memory list of parts.
            Dim Parts As KitProductsList = DirectCast(GetType(frmINVKitProducts).GetProperty("KitProducts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Kit), KitProductsList)
            Assert.Empty(Parts.Cast(Of KitProducts))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>Opens an inventory location and receives the quantities into it, one product each, in the adjustment Adjustment.</summary>
    Private Shared Function Stock(ByVal Name As String, ByVal Products As Product(), ByVal Units As Integer(), Optional ByRef Adjustment As Long = 0) As FinancialEntity
        Dim Location As FinancialEntity = New FinancialEntityList().NewEntity
        Location.Name = Name
        Location.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
        Location.IsActive = True
        Location.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Details As New InventoryDetailList
        ' Products and Units are parallel arrays: Units(i) units of Products(i) are received, so
        ' Units needs at least as many items as Products. Unlike the first report test, no reorder
        ' quantity is set here.
        For i As Integer = 0 To Products.Length - 1
            Dim ip As InventoryProduct = New InventoryProductList().NewInventoryProduct
            ip.ProductID = Products(i).ProductID
            ip.InventoryID = Location.EntityID
            ip.DBNew()
            Dim d As InventoryDetail = Details.NewInventoryDetail
            d.ProductID = Products(i).ProductID
            d.ProductOrderCode = Products(i).OrderCode
            d.SalePiecesPerUnit = 1
            d.UnitsReceived = Units(i)
        Next
        ' The adjustment's return value goes out through the optional ByRef argument; the
        ' deactivated-product test matches it against the grid's TransactionID column.
        Adjustment = Details.InventoryAdjustment(Transaction.InventoryAdjustType.iatIncBeg, Globals.GlobalSettings.Database, Nothing, Location, 0, "", Now, Now, "", 0, 0)
        Return Location
    End Function

    Private Shared Function NewProduct(ByVal Description As String) As Product
        Dim p As Product = New ProductList().NewProduct
        ' Seeding each Random from a new GUID's hash keeps two products made in quick succession
        ' from drawing the same order code, which could happen with time-based seeds.
        p.OrderCode = New Random(Guid.NewGuid.GetHashCode).Next(100000, 900000)
        p.ShortDescription = Description
        p.IsActive = True
        p.GroupID = Globals.GlobalSettings.SiteProductGroups(0).GroupID
        p.DBNew()
        Return p
    End Function

    ''' <summary>
    ''' Reports › Audit › Inventory End Value for two checked locations that both stock a product:
    ''' its quantity is the stock of both, 17 and 5.
    ''' </summary>
    <Fact>
    Public Sub TheInventoryEndValueCountsTheStockOfEachCheckedLocation()
        Dim Name As String = "IEV" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Soap As Product = NewProduct("SOAP " & Name)
        ' Both locations stock the same product: 17 units at North and 5 at South, 22 in all.
        Dim Locations As FinancialEntity() = {Stock("North " & Name, {Soap}, {17}), Stock("South " & Name, {Soap}, {5})}
        ' The report lists the products whose on-hand column is not zero; no code of the program keeps it.
        Soap.DataRow("QtyOnHand") = 22
        ' Writes the on-hand column of 22 (17 + 5) so that the report lists the product.
        Soap.DBUpdate()
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Audit"))
            Dim Screen As Control = Window.TopScreen()
            Dim List As CheckedListBox = MainWindowTests.Find(Of CheckedListBox)(Screen, "listInventoryLocations")
            ' Checks exactly the two test locations and unchecks every other one, so stock held
            ' elsewhere cannot change the total.
            For i As Integer = 0 To List.Items.Count - 1
                List.SetItemChecked(i, Locations.Any(Function(l) l.EntityID = CType(DirectCast(List.Items(i), Infragistics.Win.ValueListItem).DataValue, FinancialEntity).EntityID))
            Next
            For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                ' Only the Inventory End Value box is left checked, so the viewer shows that
                ' report alone.
                Box.Checked = Box.Name = "chkInventoryEndValue"
            Next
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
            Dim Line As String = MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.SelectMany(Function(Page) Page.GetText().Split(CChar(vbLf))).Single(Function(l) l.Contains("SOAP " & Name))
            ' The space after 22 makes 22 a whole value on the line, so a value such as 220 does
            ' not match.
            Assert.Matches("SOAP " & Name & " +22 ", Line)
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inventory › Adjustments › New, Vendor Returns, 3 pieces of a product with 10 on hand at the
    ''' location, saved: 3 go back to the vendor and 7 stay on hand.
    ''' </summary>
    <Fact>
    Public Sub AVendorReturnTakesTheReturnedPiecesOffTheStock()
        Dim Name As String = "RET" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Comb As Product = NewProduct("COMB " & Name)
        ' The location starts with 10 COMB on hand; returning 3 must leave 10 − 3 = 7.
        Dim Location As FinancialEntity = Stock("Store " & Name, {Comb}, {10})
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "InventoryAdjust"))
            Window.Watch(Sub() CommissaryCycleTests.Handle(Window.TopScreen(), "cmdNew_Click"))
            Dim Screen As ucINVAdjustmentEdit = DirectCast(Window.TopScreen(), ucINVAdjustmentEdit)
            Dim Locations As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbInventoryLocations")
            Locations.SelectedIndex = Enumerable.Range(0, Locations.Items.Count).First(Function(i) CType(Locations.Items(i).DataValue, FinancialEntity).EntityID = Location.EntityID)
            Window.Watch(Sub() CommissaryCycleTests.Handle(Screen, "timLoadGrid_Tick"))
            Dim Reasons As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbReason")
            Reasons.SelectedIndex = Enumerable.Range(0, Reasons.Items.Count).First(Function(i) Reasons.Items(i).DisplayText = "Vendor Returns")
            ' Single requires the COMB row to be listed exactly once; 3 pieces are entered in its
            ' adjustment column.
            CommissaryCycleTests.Rows(Screen, "gridDetails").Single(Function(r) CInt(r.Cells("ProductID").Value) = Comb.ProductID).Cells("PieceAdjustQty").Value = 3
            Window.Watch(Sub() CommissaryCycleTests.Handle(Screen, "cmdSave_Click"))
            Dim Accounts As New AccountList
            Accounts.DBFindInventoryAccounts(True, 0, 0)
            ' The inventory accounts are loaded first because GetQtyAvailable takes them along
            ' with the location and the date.
            Assert.Equal(7, Comb.GetQtyAvailable(Accounts, Location, Now, True))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inventory › Adjustments › View of an adjustment whose product was deactivated since: the
    ''' report lists the product by its description.
    ''' </summary>
    <Fact>
    Public Sub TheAdjustmentReportNamesAProductDeactivatedSince()
        Dim Name As String = "ADJ" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Comb As Product = NewProduct("COMB " & Name)
        Dim Adjustment As Long
        ' Stock returns the adjustment through Adjustment. The product is deactivated only
        ' afterwards, so the adjustment was posted while it was still active.
        Stock("Store " & Name, {Comb}, {9}, Adjustment)
        Comb.IsActive = False
        Comb.DBUpdate()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "InventoryAdjust"))
            Dim Screen As Control = Window.TopScreen()
            Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = MainWindowTests.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Screen, "gridAdjustments")
            ' Selects the grid row of the adjustment that Stock made, matched by its
            ' TransactionID.
            Grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = Adjustment).Selected = True
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Screen, "UltraExplorerBar1"), "ViewPO"))
            Dim Top As Control = Window.TopScreen()
            ' If the viewer did not open, the assertion message lists the dialogs recorded on the
            ' way.
            Assert.True(TypeOf Top Is ucReportViewer, String.Join("; ", Seen))
            Dim Text As String = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Assert.Contains("COMB " & Name, Text)
        Finally
            Window.Close()
        End Try
    End Sub

End Class
