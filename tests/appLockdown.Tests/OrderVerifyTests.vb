Imports System.Reflection
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Verify Orders reads the site's first inventory location: an administrator makes one on the
''' Inventories screen, and the entry then opens its screen.
''' </summary>
<Collection("Program")>
Public Class OrderVerifyTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Sub Handle(ByVal Owner As Object, ByVal Handler As String)
        Try
            Owner.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Owner, {Owner, EventArgs.Empty})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    <Fact>
    Public Sub VerifyOrdersOpensOnceTheSiteHasAnInventoryLocation()
        Dim Window As New ScreenEntries
        Try
            If Globals.GlobalSettings.InventoryLocations.Count = 0 Then
                ' Inventories › New, the location named and saved on its dialog.
                Window.OnDialog = Function(f As Form)
                                      If Not TypeOf f Is frmINVInventoryEdit Then Return False
                                      f.Controls.Find("txtName", True).Single().Text = "Main Warehouse"
                                      Handle(f, "cmdSave_Click")
                                      Return True
                                  End Function
                Window.Watch(Sub()
                                 ReportScreenTests.ClickMenu(Window.MainForm, "Inventories")
                                 Dim Screen As ucINVInventories = DirectCast(Window.TopScreen(), ucINVInventories)
                                 Handle(Screen, "cmdNew_Click")
                             End Sub)
                Window.OnDialog = Nothing
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
                ' The locations are read when the site opens.
                Globals.GlobalSettings.LoadInventoryLocations()
                Assert.Equal("Main Warehouse", Globals.GlobalSettings.InventoryLocations(0).Name)
            End If

            Dim Failed As List(Of String) = Window.Failures({"M|Verify Orders|ucOrderVerify", "M|Verify Orders-Officer|ucOrderVerify"})
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>The site has an inventory location, as Verify Orders and the Products screen need.</summary>
    Private Shared Sub HaveInventoryLocation()
        If Globals.GlobalSettings.InventoryLocations.Count = 0 Then OpenSite.OpenEntity("Main Warehouse", FinancialEntity.EntityGroupEnum.Inventory, 0)
        Globals.GlobalSettings.LoadInventoryLocations()
    End Sub

    ''' <summary>
    ''' On a warehouse, a customer (code Tag, TF orders taken from Folder) with its price list, and two
    ''' products priced on it only ($2.40 and $1.15; order codes Code and Code + 1), each with 10 in
    ''' stock at the warehouse and the UPC Tag & 0 or Tag & 1.
    ''' </summary>
    Private Shared Function NewImportingCustomer(ByVal Tag As String, ByVal Folder As String, ByRef Code As Integer) As FinancialEntity
        HaveInventoryLocation()
        Globals.GlobalSettings.LoadSiteProducts()
        Dim Location As FinancialEntity = Globals.GlobalSettings.InventoryLocations(0)
        ' The customer with its price list, import format and folder.
        Dim Prices As New PriceList With {.Name = "North " & Tag, .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Customer As FinancialEntity = OpenSite.OpenEntity("NORTH COUNTY JAIL " & Tag, FinancialEntity.EntityGroupEnum.CustomerSite, 0)
        Dim Detail As New CustomerDetail With {.EntityID = Customer.EntityID, .PriceListID = Prices.PriceListID, .Code = Tag, .ImportFormat = TFOrderIO.OrderFormatEnum.TFFormat, .ImportFolder = Folder}
        Detail.DBNew()
        ' Two products priced on the list only, in the site's first product group, stocked at the
        ' warehouse, each with its UPC.
        Code = CommissaryCycleTests.FreeCode(2)
        Dim Stock As New InventoryDetailList
        For i As Integer = 0 To 1
            Dim p As Product = New ProductList().NewProduct
            p.OrderCode = Code + i
            p.ShortDescription = {"SOAP ", "COMB "}(i) & Tag
            p.IsActive = True
            p.GroupID = Globals.GlobalSettings.SiteProductGroups(0).GroupID
            p.DBNew()
            Dim Price As New ProductPrice With {.PriceListID = Prices.PriceListID, .ProductID = p.ProductID, .ResidentPrice = {240, 115}(i), .IsActive = True}
            Price.DBNew()
            Dim ip As InventoryProduct = New InventoryProductList().NewInventoryProduct
            ip.ProductID = p.ProductID
            ip.InventoryID = Location.EntityID
            ip.DBNew()
            Dim UPC As ProductUPC = New ProductUPCList().NewProductUPC
            UPC.UPC = Tag & i
            UPC.ProductID = p.ProductID
            UPC.DBNew()
            Dim d As InventoryDetail = Stock.NewInventoryDetail
            d.ProductID = p.ProductID
            d.ProductOrderCode = p.OrderCode
            d.UnitsReceived = 10
        Next
        Stock.InventoryAdjustment(Transaction.InventoryAdjustType.iatIncBeg, Globals.GlobalSettings.Database, Nothing, Location, 0, "", Now, Now, "", 0, 0)
        Globals.GlobalSettings.LoadSiteProducts()
        Globals.GlobalSettings.LoadCustomerSites()
        Return Customer
    End Function

    ''' <summary>
    ''' Verify Orders-Officer: Print clicked before any receipt is loaded prints nothing and the
    ''' screen stays open.
    ''' </summary>
    <Fact>
    Public Sub OfficerVerifyPrintBeforeAnyReceiptDoesNothing()
        HaveInventoryLocation()
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Verify Orders-Officer"))
            Dim Screen As ucOrderVerify = DirectCast(Window.TopScreen(), ucOrderVerify)
            Window.Watch(Sub() CommissaryCycleTests.Handle(Screen, "cmdPrint_Click"))
            Assert.Same(Screen, Window.TopScreen())
        Finally
            CommissaryCycleTests.CloseScreens(Window)
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' On a warehouse: a customer's order file in the TF layout (two residents, written as the
    ''' site's invoice export writes them), taken from the customer's import folder by the service's
    ''' automatic order import, becomes a posted order at the customer's prices that holds both
    ''' residents with their lines, and a file with a line of quantity 0 goes to Failures; a second
    ''' order for a product already sold posts too; Verify
    ''' Orders loads one resident's order by its number, takes the products' UPC scans, and Done
    ''' marks it verified.
    ''' </summary>
    <Fact>
    Public Sub AnImportedCustomerOrderHoldsItsResidentsAtTheCustomersPricesAndIsVerified()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "orders" & Tag)
        Directory.CreateDirectory(Folder)
        Globals.GlobalSettings.UserOptions.IsWarehouse = True
        Dim Window As New ScreenEntries
        Try
            Dim Code As Integer
            Dim Customer As FinancialEntity = NewImportingCustomer(Tag, Folder, Code)

            Dim Smith As String = ";SMITH;JOHN;;;A;12;;", Jones As String = ";JONES;MARK;;;B;7;;"
            File.WriteAllLines(Path.Combine(Folder, "Order5001.txt"), {"1;77;5001;31;" & Now.ToString("MM/dd/yyyy HH:mm:ss"),
                "40117;" & Code & ";2;480" & Smith, "40117;" & Code + 1 & ";3;345" & Smith, "40118;" & Code + 1 & ";2;230" & Jones, "40118;" & Code & ";1;240" & Jones})
            File.WriteAllLines(Path.Combine(Folder, "Order5002.txt"), {"1;77;5002;32;" & Now.ToString("MM/dd/yyyy HH:mm:ss"), "40117;" & Code & ";1;240", "40118;" & Code & ";0;0"})
            Dim Warnings As String = New AutomaticOrderImporter().ImportOrders()
            Assert.Equal(Customer.Name & ", Order5002.txt: Line 3: Line 3 has a bad quantity." & vbCrLf, Warnings)
            Assert.Equal({"Order5001.txt", "Order5002.txt"}, {"Archive", "Failures"}.Select(Function(f) Path.GetFileNameWithoutExtension(Directory.GetFiles(Path.Combine(Folder, f)).Single)))

            ' The order: posted at the list's prices, one customer entity per resident with his lines.
            Dim Orders As New TransactionList
            Orders.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, Customer.EntityID & "-5001")
            Assert.True(Orders.Item(0).IsPosted)
            Assert.Equal(2 * 240 + 3 * 115 + 2 * 115 + 240, CInt(Orders.Item(0).WriteAmount))
            Dim Residents As New CustomerEntityList
            Residents.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Orders.Item(0).TransactionID)
            Assert.Equal({"40117 : SMITH,  JOHN A 12", "40118 : JONES,  MARK B 7"}, Residents.Cast(Of CustomerEntity).Select(Function(r) r.DisplayName & " " & r.DisplayLocation.Trim).OrderBy(Function(r) r))
            Dim ReceiptNumber As Long = Residents.Cast(Of CustomerEntity).Single(Function(r) r.SSNString = "40118").CustomerEntityID

            ' A second order for a product the first one sold (its customer-sales account is then in
            ' the account cache the posting loads) posts as well.
            File.WriteAllLines(Path.Combine(Folder, "Order5003.txt"), {"1;77;5003;33;" & Now.ToString("MM/dd/yyyy HH:mm:ss"), "40119;" & Code & ";1;240;BROWN;TOM;;;C;3;;"})
            Assert.Equal("", New AutomaticOrderImporter().ImportOrders())
            Orders.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, Customer.EntityID & "-5003")
            Assert.True(Orders.Item(0).IsPosted)
            Assert.Equal(240, CInt(Orders.Item(0).WriteAmount))

            ' Verify Orders: the resident's order by its number, each unit's UPC scanned, Done.
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Verify Orders"))
            Dim Screen As ucOrderVerify = DirectCast(Window.TopScreen(), ucOrderVerify)
            MainWindowTests.Find(Of TextBox)(Screen, "txtCustomerEntityID").Text = CStr(ReceiptNumber)
            CommissaryCycleTests.Handle(Screen, "txtCustomerEntityID_KeyPress", New KeyPressEventArgs(ChrW(13)))
            For Each Scan As String In {Tag & "1", Tag & "1", Tag & "0"}
                MainWindowTests.Find(Of TextBox)(Screen, "txtUPC").Text = Scan
                CommissaryCycleTests.Handle(Screen, "txtUPC_KeyPress", New KeyPressEventArgs(ChrW(13)))
            Next
            Assert.Equal("COMPLETE", MainWindowTests.Find(Of Infragistics.Win.Misc.UltraLabel)(Screen, "lblVerified").Text)
            CommissaryCycleTests.Handle(Screen, "cmdDone_Click")
            Residents.DBFind(True, CustomerEntityList.DBFindEnum.ByID, ReceiptNumber)
            Assert.True(Residents.Item(0).IsVerified)
            Dim Lines As New InventoryDetailList
            Lines.DBFind(True, InventoryDetailList.DBFindEnum.ByCustomerEntityID, ReceiptNumber)
            Assert.Equal({"1 1", "2 2"}, Lines.Cast(Of InventoryDetail).Select(Function(l) l.QtyOrdered & " " & l.QtyShipped).OrderBy(Function(l) l))
        Finally
            CommissaryCycleTests.CloseScreens(Window)
            Window.Close()
            Globals.GlobalSettings.UserOptions.IsWarehouse = False
            Directory.Delete(Folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' A product saved on Products › New with a UPC is known to Verify Orders in the same session
    ''' (the Products screen left open): its scan on an order without it says "Item not on order".
    ''' </summary>
    <Fact>
    Public Sub AProductSavedOnProductsIsKnownToVerifyOrdersScan()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        HaveInventoryLocation()
        Dim Window As New ScreenEntries
        Dim Handled As New List(Of Form)
        Try
            ' The product described and coded, its UPC scanned into the UPC dialog's input box, saved.
            Window.OnDialog = Function(f As Form)
                                  If Handled.Contains(f) Then Return True
                                  Handled.Add(f)
                                  If TypeOf f Is frmINVProductEdit Then
                                      MainWindowTests.Find(Of Control)(f, "txtShortDescription").Text = "MINTS " & Tag
                                      MainWindowTests.Find(Of ucIntegerEdit)(f, "nmCode").Value = CommissaryCycleTests.FreeCode(1)
                                      CommissaryCycleTests.Handle(f, "cmdUPC_Click")
                                      CommissaryCycleTests.Handle(f, "cmdSave_Click")
                                  ElseIf TypeOf f Is frmINVProductUPC Then
                                      CommissaryCycleTests.Handle(f, "cmdNew_Click")
                                      CommissaryCycleTests.Handle(f, "CmdClose_Click")
                                  ElseIf f.GetType Is GetType(Form) Then
                                      f.Controls.OfType(Of TextBox).Single.Text = Tag
                                      f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                  Else
                                      Return False
                                  End If
                                  Return True
                              End Function
            Window.Watch(Sub()
                             ReportScreenTests.ClickMenu(Window.MainForm, "Products")
                             CommissaryCycleTests.Handle(Window.TopScreen(), "cmdNew_Click")
                         End Sub)
            Window.OnDialog = Nothing
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Verify Orders"))
            Dim Screen As ucOrderVerify = DirectCast(Window.TopScreen(), ucOrderVerify)
            MainWindowTests.Find(Of TextBox)(Screen, "txtUPC").Text = Tag
            CommissaryCycleTests.Handle(Screen, "txtUPC_KeyPress", New KeyPressEventArgs(ChrW(13)))
            Assert.Equal("Item not on order: MINTS " & Tag, MainWindowTests.Find(Of Infragistics.Win.Misc.UltraLabel)(Screen, "lblPopup").Text)
        Finally
            CommissaryCycleTests.CloseScreens(Window)
            Window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An imported order holds each resident's lines and, per product, a sale line that sums them.
    ''' The reports that total a customer's orders (Customer › Invoices: Invoice, Group Sales, Group
    ''' Product Sales; Period Invoices: Period Invoice List, Master Invoice; Sales Reports: Product
    ''' Commissions) count the sale lines only, so each shows the $7.20 order once (not $14.40).
    ''' </summary>
    <Fact>
    Public Sub TheCustomerOrderReportsTotalAnImportedOrderOnce()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "orders" & Tag)
        Directory.CreateDirectory(Folder)
        Globals.GlobalSettings.UserOptions.IsWarehouse = True
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Failed As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim Code As Integer
            Dim Customer As FinancialEntity = NewImportingCustomer(Tag, Folder, Code)
            File.WriteAllLines(Path.Combine(Folder, "Order6001.txt"), {"1;77;6001;31;" & Now.ToString("MM/dd/yyyy HH:mm:ss"), "40117;" & Code & ";2;480;SMITH;JOHN;;;A;12;;", "40118;" & Code & ";1;240;JONES;MARK;;;B;7;;"})
            Assert.Equal("", New AutomaticOrderImporter().ImportOrders())
            Dim Orders As New TransactionList
            Orders.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, Customer.EntityID & "-6001")

            ' menu key | check box of the report; the screen's invoice or customer is the order's.
            For Each Entry As String In {"CustomerOrderReports|chkInvoice", "CustomerOrderReports|chkGroupSales", "CustomerOrderReports|chkGroupSalesProducts",
                                         "Period Invoices|chkPeriodInvoiceList", "Period Invoices|chkMasterInvoice", "INVSalesReports|chkCommissions"}
                Dim p As String() = Entry.Split("|"c)
                Seen.Clear()
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, p(0)))
                Dim Screen As Control = Window.TopScreen()
                For Each Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor In {"cmbInvoices", "cmbCustomers"}.SelectMany(Function(n) Screen.Controls.Find(n, True)).OfType(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)()
                    For i As Integer = 0 To Combo.Items.Count - 1
                        Dim Value As Object = Combo.Items(i).DataValue
                        If If(TypeOf Value Is FinancialEntity, DirectCast(Value, FinancialEntity).EntityID = Customer.EntityID, Equals(Value, Orders.Item(0).TransactionID)) Then Combo.SelectedIndex = i
                    Next
                Next
                For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                    Box.Checked = Box.Name = p(1)
                Next
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                Dim Top As Control = Window.TopScreen()
                Dim Text As String = String.Join(" ", Seen)
                If TypeOf Top Is ucReportViewer Then Text &= String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Top, "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
                If Not Text.Contains("$7.20") OrElse Text.Contains("$14.40") Then Failed.Add(Entry & ": [" & Text & "]")
                CommissaryCycleTests.CloseScreens(Window)
            Next
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
            CommissaryCycleTests.CloseScreens(Window)
            Window.Close()
            Globals.GlobalSettings.UserOptions.IsWarehouse = False
            Directory.Delete(Folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' Period Invoices' Period Invoice List for All Customers lists the orders of every customer (two
    ''' customers' imported orders), and for one customer its own only.
    ''' </summary>
    <Fact>
    Public Sub ThePeriodInvoiceListOfAllCustomersListsEveryCustomersOrders()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 5).ToUpper
        Dim Folders As String() = {Path.Combine(Path.GetTempPath(), "orders" & Tag & "0"), Path.Combine(Path.GetTempPath(), "orders" & Tag & "1")}
        Globals.GlobalSettings.UserOptions.IsWarehouse = True
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            ' Each customer's order of one soap, its number the invoice's reference on the list.
            Dim Customers As New List(Of FinancialEntity)
            Dim Number As Integer = New Random().Next(10000, 99998)
            Dim References As String() = {CStr(Number), CStr(Number + 1)}
            For i As Integer = 0 To 1
                Directory.CreateDirectory(Folders(i))
                Dim Code As Integer
                Customers.Add(NewImportingCustomer(Tag & i, Folders(i), Code))
                File.WriteAllLines(Path.Combine(Folders(i), "Order" & References(i) & ".txt"), {"1;77;" & References(i) & ";31;" & Now.ToString("MM/dd/yyyy HH:mm:ss"), "40117;" & Code & ";1;240;SMITH;JOHN;;;A;12;;"})
            Next
            Assert.Equal("", New AutomaticOrderImporter().ImportOrders())
            ' The customer combo's All Customers (index 0), then the first customer.
            Dim Listed As New List(Of Boolean())
            For Each Pick As FinancialEntity In {Nothing, Customers(0)}
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Period Invoices"))
                Dim Screen As Control = Window.TopScreen()
                Dim Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Screen, "cmbCustomers")
                Combo.SelectedIndex = Enumerable.Range(0, Combo.Items.Count).First(Function(i) If(Pick Is Nothing, i = 0, TypeOf Combo.Items(i).DataValue Is FinancialEntity AndAlso DirectCast(Combo.Items(i).DataValue, FinancialEntity).EntityID = Pick.EntityID))
                For Each Box As CheckBox In ReportScreenViewTests.Boxes(Screen)
                    Box.Checked = Box.Name = "chkPeriodInvoiceList"
                Next
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdView").PerformClick())
                Dim Lines As String() = String.Join(vbLf, MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText())).Split(CChar(vbLf))
                Listed.Add(References.Select(Function(r) Lines.Any(Function(l) l.Trim.StartsWith(r & " "))).ToArray)
                CommissaryCycleTests.CloseScreens(Window)
            Next
            Assert.Empty(Seen)
            Assert.Equal({True, True}, Listed(0))
            Assert.Equal({True, False}, Listed(1))
        Finally
            CommissaryCycleTests.CloseScreens(Window)
            Window.Close()
            Globals.GlobalSettings.UserOptions.IsWarehouse = False
            For Each Folder As String In Folders
                If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
            Next
        End Try
    End Sub

End Class
