Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The commissary's set-up screens as the main window opens them: a product made on the Products
''' screen and priced from its own dialog is offered on a resident's order at that price, and the
''' Vendors and Customers screens list what their New saves.
''' </summary>
<Collection("Program")>
Public Class ProductOrderScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Sub Handle(ByVal Owner As Object, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        Try
            Owner.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Owner, {Owner, If(e, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Clicks the main window's menu entry through Form1's handler and returns the screen it opened.</summary>
    Private Shared Function OpenEntry(ByVal Window As ScreenEntries, ByVal Key As String) As Control
        ReportScreenTests.ClickMenu(Window.MainForm, Key)
        Return Window.TopScreen()
    End Function

    Private Shared Function NewEntity(ByVal Name As String, ByVal Group As FinancialEntity.EntityGroupEnum) As FinancialEntity
        Dim e As FinancialEntity = New FinancialEntityList().NewEntity
        e.Name = Name
        e.EntityGroup = Group
        e.IsActive = True
        Return e
    End Function

    ''' <summary>
    ''' The set-up a site has before products are sold: the onsite customer site on a
    ''' price list of its own, and the commissary fund selling from it and from the inventory
    ''' location the Products screen stocks.
    ''' </summary>
    Friend Shared Sub SetUpCommissary()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 4)
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        Dim Location As FinancialEntity
        If Locations.Count > 0 Then
            Location = Locations(0)
        Else
            Location = NewEntity("Store Room", FinancialEntity.EntityGroupEnum.Inventory)
            Location.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        End If
        Dim Prices As New PriceList
        Prices.Name = "Onsite Store " & Tag
        Prices.MarkupMethod = PriceList.MarkupMethodEnum.Manual
        Prices.IsActive = True
        Prices.DBNew()
        Dim Site As FinancialEntity = NewEntity("Onsite Store " & Tag, FinancialEntity.EntityGroupEnum.CustomerSite)
        Site.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Dim Detail As New CustomerDetail
        Detail.EntityID = Site.EntityID
        Detail.PriceListID = Prices.PriceListID
        Detail.DBNew()
        Dim Fund As FinancialEntity = NewEntity("Store Fund " & Tag, FinancialEntity.EntityGroupEnum.SiteFund)
        Fund.CustomerID = Site.EntityID
        Fund.InventoryID = Location.EntityID
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = Fund.EntityID
        Globals.GlobalSettings.UserOptions.OnsiteCustomerID = Site.EntityID
        Globals.GlobalSettings.LoadSiteFunds()
        Globals.GlobalSettings.LoadCustomerSites()
    End Sub

    ''' <summary>
    ''' The work on each dialog of the product's screens, once each: the new product described
    ''' and saved; opened again, made an onsite item and priced on the onsite customer's list.
    ''' </summary>
    Private Shared Function OnProductDialog(ByVal f As Form, ByVal Handled As List(Of Form), ByVal Steps As List(Of String)) As Boolean
        If Handled.Contains(f) Then Return True
        If TypeOf f Is frmINVProductEdit AndAlso CType(f, frmINVProductEdit).Product.IsNew Then
            Handled.Add(f)
            MainWindowTests.Find(Of Control)(f, "txtShortDescription").Text = "TOOTHPASTE"
            MainWindowTests.Find(Of ucIntegerEdit)(f, "nmCode").Value = 7311
            Handle(f, "cmdSave_Click")
            Steps.Add("product")
        ElseIf TypeOf f Is frmINVProductEdit Then
            Handled.Add(f)
            MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraCheckEditor)(f, "chkOnsiteItem").Checked = True
            Handle(f, "cmdOnsitePricing_Click")
            Handle(f, "cmdSave_Click")
            Steps.Add("onsite item")
        ElseIf TypeOf f Is frmINVPriceListEdit Then
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(f, "gridProducts")
            Dim Row As UltraGridRow = Grid.Rows.Cast(Of UltraGridRow).FirstOrDefault(Function(r) CStr(r.Cells("ShortDescription").Value) = "TOOTHPASTE")
            ' The grid fills on the form's first timer tick.
            If Row Is Nothing Then Return True
            Handled.Add(f)
            Row.Cells("Use").Value = True
            ' From the Use check box, Tab on past Out Of Stock, Code and Description through the site
            ' price, left as it is, to the resident price, typed; then on past the markup and the
            ' Tax box, left as they are.
            Row.Cells("Use").Activate()
            CommissaryCycleTests.Press(Grid, vbTab & vbTab & vbTab & vbTab & vbTab & "2.75" & vbTab & vbTab & vbTab)
            Handle(f, "cmdSave_Click")
            Steps.Add("price")
        ElseIf f.GetType.Name = "MessageBoxForm" AndAlso CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)).StartsWith("Historical reports") Then
            ' The price list's warning that reports of past periods may change: Yes.
            Handled.Add(f)
            f.Controls.Cast(Of Control).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick()
        Else
            Steps.Add(f.GetType.Name & ":" & If(f.GetType.Name = "MessageBoxForm", CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)), f.Text))
            Return False
        End If
        Return True
    End Function

    <Fact>
    Public Sub AProductMadeOnItsScreenIsOfferedOnAResidentsOrderAtItsPrice()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SaleEntityID As Long = Options.DefaultSaleEntityID, OnsiteCustomerID As Long = Options.OnsiteCustomerID
        SetUpCommissary()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PRD" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Window As New ScreenEntries
        Dim Handled As New List(Of Form)
        Dim Steps As New List(Of String)
        Try
            ' Products › New: the product described, coded and saved. Opened again, it is made an
            ' onsite item and its Onsite Pricing sells it at 2.75 on the onsite customer's list.
            Window.OnDialog = Function(f As Form)
                                  Try
                                      Return OnProductDialog(f, Handled, Steps)
                                  Catch ex As Exception
                                      Steps.Add(ex.ToString)
                                      Return False
                                  End Try
                              End Function
            Dim Products As ucINVProducts = Nothing
            Window.Watch(Sub()
                             Products = DirectCast(OpenEntry(Window, "Products"), ucINVProducts)
                             Handle(Products, "cmdNew_Click")
                             Handle(Products, "gridProducts_DoubleClick")
                         End Sub)
            Assert.Equal({"product", "price", "onsite item"}, Steps)
            ' The price typed is untaxed, its web tax as a new price has it.
            Dim Prices As New ProductPriceList
            Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, Globals.GlobalSettings.CustomerSiteDetails.Find(Options.OnsiteCustomerID).PriceListID)
            Assert.Equal({"False True"}, Prices.Cast(Of ProductPrice).Where(Function(p) p.ResidentPrice = 275).Select(Function(p) p.IsTaxable & " " & p.WebTaxable))
            ' Closing the Products screen reloads the site's products.
            Handle(Products, "CmdClose_Click")
            Window.OnDialog = Nothing

            ' Orders › Edit Orders, the resident picked, and code 7311 entered with its quantity.
            Dim Orders As ucOrders = Nothing
            Window.Watch(Sub()
                             Dim Bar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar = MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1")
                             ScreenEntries.ClickItem(Window.MainForm, Bar, "Edit Orders")
                             Dim Residents As ucResidentOrders = DirectCast(Window.TopScreen(), ucResidentOrders)
                             Residents.GetType.GetMethod("UcAccountFind1_ResidentSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Residents, {Resident, True})
                             Orders = DirectCast(Window.TopScreen(), ucOrders)
                             MainWindowTests.Find(Of ucIntegerEdit)(Orders, "nmCode").Value = 7311
                             Handle(Orders, "nmCode_KeyPress", New KeyPressEventArgs(ChrW(13)))
                             Handle(Orders, "nmQty_KeyPress", New KeyPressEventArgs(ChrW(13)))
                         End Sub)
            Dim Lines As List(Of UltraGridRow) = MainWindowTests.Find(Of UltraGrid)(Orders, "UltraGrid1").Rows.Cast(Of UltraGridRow).ToList()
            Assert.Equal(1, Lines.Count)
            Assert.Equal("TOOTHPASTE", CStr(Lines(0).Cells("ProductShortDescription").Value))
            Assert.Equal(2.75, CDbl(Lines(0).Cells("DisplaySalePrice").Value))
            Assert.Equal(MoneyFormat(275), MainWindowTests.Find(Of Control)(Orders, "lblSubtotal").Text)
            Handle(Orders, "CmdClose_Click")
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
            Options.DefaultSaleEntityID = SaleEntityID
            Options.OnsiteCustomerID = OnsiteCustomerID
            Globals.GlobalSettings.LoadCustomerSites()
        End Try
    End Sub

    ''' <summary>
    ''' The resident orders screen's Preorder Quantities, for a Location 1 picked in its dialog whose
    ''' name has an apostrophe, lists the product a resident housed there preordered, with his quantity.
    ''' </summary>
    <Fact>
    Public Sub PreorderQuantitiesOfALocationWithAnApostropheListTheProductAndItsQuantity()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SaleEntityID As Long = Options.DefaultSaleEntityID, OnsiteCustomerID As Long = Options.OnsiteCustomerID
        SetUpCommissary()
        Globals.GlobalSettings.LoadInventoryLocations()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Soap As Product = OrderKioskTests.Stocked("SOAP " & Tag, CommissaryCycleTests.FreeCode(1), Globals.GlobalSettings.OnsiteCustomer.GetPricelist, 125)
        Globals.GlobalSettings.LoadSiteProducts()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PQL" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2000)
        Resident.Location1 = "O'Neil " & Tag
        Resident.DBUpdate()
        ' Three soaps preordered as the order kiosk does, naming no customer site.
        Dim Order As New PreorderList
        Order.AddPreorder(Soap, Resident, Globals.GlobalSettings.SiteFunds.Find(Options.DefaultSaleEntityID), CStr(Soap.OrderCode), 3, 0L, False,
                          Resident.GetResidentPrices(Globals.GlobalSettings.OnsiteCustomer), Nothing, Globals.GlobalSettings.InventoryLocations(0).GetInventoryProducts)
        Order.DBUpdate()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            ' Orders › Edit Orders; Preorder Quantities clicked and the location picked in its dialog.
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmGetInfo Then Return ReportScreenTests.Record(Seen)(f)
                                  MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbData").Value = Resident.Location1
                                  Handle(f, "cmdOK_Click")
                                  Return True
                              End Function
            Window.Watch(Sub()
                             ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "Edit Orders")
                             GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainWindowTests.Find(Of Control)(Window.TopScreen(), "lblPreOrderQty"), {EventArgs.Empty})
                         End Sub)
            Dim Top As Control = Window.TopScreen()
            Assert.True(TypeOf Top Is ucReportViewer, "Preorder Quantities showed " & If(Top Is Nothing, "nothing", Top.GetType.Name) & " " & String.Join("; ", Seen))
            Dim Lines As String() = MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.SelectMany(Function(Page) Page.GetText().Split(CChar(vbLf))).ToArray()
            ' The product's row: its code, its name and the 3 ordered at that location.
            Assert.True(Lines.Any(Function(l) Text.RegularExpressions.Regex.IsMatch(l, Soap.OrderCode & "\s+SOAP " & Tag & "\s+3\s*$")), String.Join(vbLf, Lines))
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
            Options.DefaultSaleEntityID = SaleEntityID
            Options.OnsiteCustomerID = OnsiteCustomerID
            Globals.GlobalSettings.LoadCustomerSites()
        End Try
    End Sub

    ''' <summary>
    ''' A vendor and a customer site made from the New of their screens: each screen lists its own
    ''' group only, and the site is in the site's customer list that other screens read at once.
    ''' </summary>
    <Fact>
    Public Sub TheVendorsAndCustomersScreensListWhatTheySaveAndOnlyThat()
        Dim Window As New ScreenEntries
        Try
            Window.OnDialog = Function(f As Form)
                                  If Not TypeOf f Is frmINVCustomerEdit AndAlso Not TypeOf f Is frmINVVendorEdit Then Return False
                                  MainWindowTests.Find(Of Control)(f, "txtName").Text = If(TypeOf f Is frmINVVendorEdit, "Crate Supply", "North Annex")
                                  Handle(f, "cmdSave_Click")
                                  Return True
                              End Function
            Dim Vendors As ucINVVendorList = Nothing, Customers As ucINVCustomers = Nothing
            Window.Watch(Sub()
                             Vendors = DirectCast(OpenEntry(Window, "Vendors"), ucINVVendorList)
                             Handle(Vendors, "cmdNew_Click")
                             Customers = DirectCast(OpenEntry(Window, "Customers"), ucINVCustomers)
                             Handle(Customers, "cmdNew_Click")
                         End Sub)
            Dim Listed = Function(Owner As Control, Grid As String) MainWindowTests.Find(Of UltraGrid)(Owner, Grid).Rows.Cast(Of UltraGridRow).Where(Function(r) Not r.Hidden).Select(Function(r) CStr(r.Cells("Name").Value)).ToList()
            Assert.Contains("Crate Supply", Listed(Vendors, "gridVendors"))
            Assert.DoesNotContain("North Annex", Listed(Vendors, "gridVendors"))
            Assert.Contains("North Annex", Listed(Customers, "gridCustomers"))
            Assert.DoesNotContain("Crate Supply", Listed(Customers, "gridCustomers"))
            Assert.Contains("North Annex", Globals.GlobalSettings.CustomerSites.Cast(Of FinancialEntity).Select(Function(c) c.Name))
        Finally
            While Window.MainForm.DisplayStack.IsDisplayActive
                Window.MainForm.DisplayStack.CloseScreen()
            End While
            Window.Close()
        End Try
    End Sub

End Class
