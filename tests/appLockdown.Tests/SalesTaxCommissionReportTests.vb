Imports System.Reflection

''' <summary>
''' The sales tax and commission reports of a fund's sales: Funds › Reports › Product
''' Sales Tax and Orders › Reports › Commission Details, after a resident's order was posted.
''' </summary>
<Collection("Program")>
Public Class SalesTaxCommissionReportTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Function NewEntity(ByVal Name As String, ByVal Group As FinancialEntity.EntityGroupEnum, Optional ByVal Site As FinancialEntity = Nothing) As FinancialEntity
        Dim e As FinancialEntity = New FinancialEntityList().NewEntity
        e.Name = Name
        e.EntityGroup = Group
        e.IsActive = True
        If Site IsNot Nothing Then e.CustomerID = Site.EntityID
        e.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Return e
    End Function

    ''' <summary>A customer site on a price list of its own with an 8% tax, made the onsite customer.</summary>
    Private Shared Function NewOnsiteCustomer(ByVal Name As String, ByVal Prices As PriceList) As FinancialEntity
        Dim Site As FinancialEntity = NewEntity(Name, FinancialEntity.EntityGroupEnum.CustomerSite)
        Globals.GlobalSettings.UserOptions.OnsiteCustomerID = Site.EntityID
        Dim Detail As New CustomerDetail With {.EntityID = Site.EntityID, .PriceListID = Prices.PriceListID, .TaxRate = 8000}
        Detail.DBNew()
        Globals.GlobalSettings.LoadCustomerSites()
        Return Site
    End Function

    ''' <summary>
    ''' A fund selling from the site's first inventory location to its own onsite customer, and a
    ''' resident's order of 3 soaps at 2.50 with 8% tax posted and invoiced by it. Returns the fund.
    ''' </summary>
    Private Shared Function SellSoap(ByVal Tag As String, ByVal Prices As PriceList) As FinancialEntity
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        Dim Soap As New Product With {.ShortDescription = "SOAP " & Tag, .OrderCode = CommissaryCycleTests.FreeCode(1), .IsActive = True}
        Soap.DBNew()
        Dim Price As New ProductPrice With {.PriceListID = Prices.PriceListID, .ProductID = Soap.ProductID, .ResidentPrice = 250, .SitePrice = 250, .TaxRate = 8000, .IsTaxable = True, .IsActive = True}
        Price.DBNew()
        Dim Stocked As New InventoryProduct With {.InventoryID = Locations(0).EntityID, .ProductID = Soap.ProductID, .IsStocked = True}
        Stocked.DBNew()
        Dim Site As FinancialEntity = NewOnsiteCustomer("Jail Site " & Tag, Prices)
        Dim Fund As FinancialEntity = New FinancialEntityList().NewEntity
        Fund.Name = "Store " & Tag
        Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Fund.IsActive = True
        Fund.CustomerID = Site.EntityID
        Fund.InventoryID = Locations(0).EntityID
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = Fund.EntityID
        Globals.GlobalSettings.LoadSiteFunds()
        Globals.GlobalSettings.LoadSiteProducts()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("TAX" & Tag, FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Order As New PreorderList
        Order.AddPreorder(Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, CStr(Soap.OrderCode)), Resident, Fund, CStr(Soap.OrderCode), 3, 0, 0, False,
                          Resident.GetResidentPrices(Site), Site, True, Locations(0).GetInventoryProducts)
        Order.DBUpdate()
        Fund.Invoice(Globals.GlobalSettings.Database, "", False, Date.Now, Date.Now, "", True, False, Fund.EntityID, Globals.GlobalSettings.UserOptions.FinalizeAfterImmediateOnsitePost(""), Nothing, Nothing, Resident.EntityID, Resident.PrimaryBankAccountID, False, False, -1)
        Return Fund
    End Function

    ''' <summary>
    ''' Checks only the box of the report on the screen, clicks View and returns the text the viewer
    ''' shows ("" when no viewer opened), with the dialogs that showed added to Seen.
    ''' </summary>
    Private Shared Function View(ByVal Window As ScreenEntries, ByVal Screen As Control, ByVal Box As String, ByVal Seen As List(Of String)) As String
        For Each b As CheckBox In ReportScreenViewTests.Boxes(Screen)
            b.Checked = b.Name = Box
        Next
        Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
        Dim Top As Control = Window.TopScreen()
        If Not TypeOf Top Is ucReportViewer Then Return ""
        Return String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
    End Function

    Private Shared Function OpenScreen(ByVal Window As ScreenEntries, ByVal Key As String) As Control
        While Window.MainForm.DisplayStack.IsDisplayActive
            Window.MainForm.DisplayStack.CloseScreen()
        End While
        Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, Key))
        Return Window.TopScreen()
    End Function

    ''' <summary>
    ''' Funds › Reports › Product Sales Tax on the fund that sold: each product it sold with the
    ''' sales and the tax collected, and the commission due.
    ''' </summary>
    <Fact>
    Public Sub ProductSalesTaxOfAFundListsWhatItSoldWithTheTax()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SaleEntity As Long = Options.DefaultSaleEntityID, Onsite As Long = Options.OnsiteCustomerID
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 4)
        Dim Prices As New PriceList With {.Name = "Tax " & Tag, .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Dim Fund As FinancialEntity = SellSoap(Tag, Prices)
            Dim Screen As Control = OpenScreen(Window, "Fund Reports")
            Screen.GetType.GetMethod("UcAccountFind1_AccountSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Fund, True})
            Dim Text As String = View(Window, Screen, "chkProductSalesTax", Seen)
            Assert.Empty(Seen)
            ' 3 soaps: 7.50 sold, all taxable, 0.60 tax collected (amounts in the culture's money).
            Assert.Matches("SOAP " & Tag & "\s+3\s+\D?7\.50\s+\D?7\.50\s+\D?0\.00\s+\D?0\.60", Text)
            Assert.Contains("Commissionable Sales:", Text)
        Finally
            Options.DefaultSaleEntityID = SaleEntity
            Options.OnsiteCustomerID = Onsite
            Globals.GlobalSettings.LoadSiteFunds()
            Globals.GlobalSettings.LoadCustomerSites()
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Orders › Reports › Commission Details (shown once Options name a commission fund): for the
    ''' invoice chosen, its lines and commission; with no invoice to choose, only the request to
    ''' choose one.
    ''' </summary>
    <Fact>
    Public Sub CommissionDetailsReportsTheInvoiceChosenAndAsksForOneWhenThereIsNone()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Dim SaleEntity As Long = Options.DefaultSaleEntityID, Onsite As Long = Options.OnsiteCustomerID, CommissionFund As Long = Options.CommissionFundID
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 4)
        Dim Prices As New PriceList With {.Name = "Commission " & Tag, .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Options.CommissionFundID = SellSoap(Tag, Prices).EntityID
            Dim Text As String = View(Window, OpenScreen(Window, "RPT Orders"), "chkCommissionDetails", Seen)
            Assert.Empty(Seen)
            Assert.Matches("(?s)Commission Transfer Details.*SOAP " & Tag & "\s+3\s+\D?8\.10", Text)
            ' An onsite customer that has no invoice yet, as on a new site.
            NewOnsiteCustomer("New Site " & Tag, Prices)
            Assert.Equal("", View(Window, OpenScreen(Window, "RPT Orders"), "chkCommissionDetails", Seen))
            Assert.Equal({"MessageBoxForm [Please select an invoice first.]"}, Seen)
        Finally
            Options.DefaultSaleEntityID = SaleEntity
            Options.OnsiteCustomerID = Onsite
            Options.CommissionFundID = CommissionFund
            Globals.GlobalSettings.LoadSiteFunds()
            Globals.GlobalSettings.LoadCustomerSites()
            Window.Close()
        End Try
    End Sub

End Class
