Imports System.IO
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The selling cycle of the commissary run through its screens: stock bought on a purchase order
''' and received, residents' orders entered and posted, a line credited, the invoice reported.
''' </summary>
<Collection("Program")>
Public Class CommissaryCycleTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Friend Shared Sub Handle(ByVal Owner As Object, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        Try
            Owner.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(Owner, {Owner, If(e, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    Friend Shared Function Rows(ByVal Owner As Control, ByVal Grid As String) As List(Of UltraGridRow)
        Return MainWindowTests.Find(Of UltraGrid)(Owner, Grid).Rows.Cast(Of UltraGridRow).ToList()
    End Function

    Private Shared Function MessageOf(ByVal f As Form) As String
        Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return f.GetType.Name & ":" & f.Text & If(t Is Nothing, "", " [" & CStr(t.GetValue(f)) & "]")
    End Function

    ''' <summary>
    ''' The stock of a commissary: the onsite store and its fund (ProductOrderScreenTests), a
    ''' vendor, and two products priced on the store's list, stocked at the fund's location and
    ''' sold by the vendor.
    ''' </summary>
    Friend Class Stock
        Implements IDisposable
        Public Vendor As FinancialEntity
        Public Location As FinancialEntity
        Public Products As New List(Of Product)
        Private ReadOnly _SaleEntityID As Long = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID
        Private ReadOnly _OnsiteCustomerID As Long = Globals.GlobalSettings.UserOptions.OnsiteCustomerID

        Public Sub New(ByVal Prices As Integer(), ByVal TaxRate As Double)
            ProductOrderScreenTests.SetUpCommissary()
            Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Cast(Of FinancialEntity).First(Function(f) f.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)
            Dim Locations As New FinancialEntityList
            Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Fund.InventoryID)
            Location = Locations(0)
            ' The store's tax, which its list's taxable prices take.
            Dim Store As CustomerDetail = Globals.GlobalSettings.CustomerSiteDetails.Find(Fund.CustomerID)
            Store.TaxRate = CInt(TaxRate * Product.TaxRateMultiplier)
            Store.DBUpdate()
            Dim PriceListID As Long = Store.PriceListID
            Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 5).ToUpper
            Vendor = New FinancialEntityList().NewEntity
            Vendor.Name = "Vendor " & Tag
            Vendor.EntityGroup = FinancialEntity.EntityGroupEnum.Vendor
            Vendor.IsActive = True
            Vendor.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
            Dim Code As Integer = FreeCode(Prices.Length)
            For i As Integer = 0 To Prices.Length - 1
                Dim p As Product = New ProductList().NewProduct
                p.OrderCode = Code + i
                p.ShortDescription = {"SOAP ", "COMB ", "PEN "}(i) & Tag
                p.IsActive = True
                p.GroupID = Globals.GlobalSettings.SiteProductGroups.Cast(Of ProductGroup).First(Function(g) g.MinItemCode <= p.OrderCode AndAlso p.OrderCode <= g.MaxItemCode).GroupID
                p.DBNew()
                Products.Add(p)
                ' A price of 0: not on the store's list.
                If Prices(i) > 0 Then
                    Dim Price As New ProductPrice
                    Price.PriceListID = PriceListID
                    Price.ProductID = p.ProductID
                    Price.ResidentPrice = Prices(i)
                    Price.IsActive = True
                    Price.IsTaxable = (i = 0)
                    Price.DBNew()
                End If
                Dim ip As InventoryProduct = New InventoryProductList().NewInventoryProduct
                ip.ProductID = p.ProductID
                ip.InventoryID = Location.EntityID
                ip.Vendor1ID = Vendor.EntityID
                ip.IsOnsiteItem = True
                ip.IsQtyTracked = True
                ip.DBNew()
                Dim vp As VendorProduct = New VendorProductList().NewVendorProduct
                vp.ProductID = p.ProductID
                vp.EntityID = Vendor.EntityID
                vp.PurchaseName = p.ShortDescription
                vp.SalePiecesPerUnit = 12
                vp.VendorPrice = 600
                vp.IsActive = True
                vp.DBNew()
            Next
            ' The site's products and prices, as the program reloads them when their screens close.
            Globals.GlobalSettings.LoadSiteProducts()
            Globals.GlobalSettings.LoadCustomerSites()
        End Sub

        ''' <summary>The site's own commissary fund and store again.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = _SaleEntityID
            Globals.GlobalSettings.UserOptions.OnsiteCustomerID = _OnsiteCustomerID
            Globals.GlobalSettings.LoadCustomerSites()
        End Sub

        ''' <summary>The product's stock at the location, as the inventory screens count it.</summary>
        Public Function OnHand(ByVal p As Product) As Integer
            Dim Accounts As New AccountList
            Accounts.DBFindInventoryAccounts(True, 0, Location.EntityID)
            Return p.GetQtyOnHand(Accounts, Location, Now.AddMinutes(1))
        End Function
    End Class

    Friend Shared Sub CloseScreens(ByVal Window As ScreenEntries)
        While Window.MainForm.DisplayStack.IsDisplayActive
            Window.MainForm.DisplayStack.CloseScreen()
        End While
    End Sub

    Friend Shared Sub ClickItem(ByVal Window As ScreenEntries, ByVal Key As String)
        ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), Key)
    End Sub

    ''' <summary>
    ''' On a site selling onsite stock: a purchase order written and received raises the stock on
    ''' hand; two residents' orders entered on Edit Orders, the first posted as it is saved, the
    ''' second by Post, each become an invoice that bills the resident the total with tax, marks
    ''' the order's lines posted and takes the units out of stock; two lines credited on one
    ''' screen, each for the reason picked in its row, pay the resident back, and only the line
    ''' whose reason credits inventory puts its units back in stock; Orders › Reports shows each
    ''' invoice's lines; Mass Credit credits the other invoice's line for a reason that does not
    ''' credit inventory: the resident is paid back, the stock stays.
    ''' </summary>
    <Fact>
    Public Sub StockIsBoughtReceivedAndSoldToResidentsWhoseOrdersArePostedAndCredited()
        Dim Options As UserOptions = Globals.GlobalSettings.UserOptions
        Options.EnableOnsiteInventory = True
        Options.CommissaryPostingPrompt = True
        Dim Goods As New Stock({250, 125}, 0.08)
        Dim Buyers As FinancialEntity() = {OpenSite.OpenEntity("CYA" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000),
                                           OpenSite.OpenEntity("CYB" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)}
        Dim Window As New ScreenEntries
        Dim Shown As New List(Of String)
        Dim PostNow As Boolean
        Dim Missing As CreditReason = Nothing
        Dim Damaged As CreditReason = Nothing
        ' A local credit reason for a normal credit, saved; whether it credits inventory.
        Dim NewReason = Function(Name As String, CreditsInventory As Boolean)
                            Dim Reason As CreditReason = New CreditReasonList().NewCreditReason
                            Reason.CodeDescription = Name & " " & Goods.Vendor.Name
                            Reason.CreditReasonType = CreditReason.CreditReasonTypes.Local
                            Reason.CreditType = CreditReason.CreditTypes.NormalCredit
                            Reason.IsCreditInventory = CreditsInventory
                            Reason.DBNew()
                            Return Reason
                        End Function
        Try
            Window.OnDialog = Function(f As Form)
                                  Shown.Add(MessageOf(f))
                                  If Not MessageOf(f).Contains("Post this order") Then Return False
                                  ' Saving an order asks whether to post it now.
                                  f.Controls.Cast(Of Control).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = If(PostNow, "Yes", "No")).PerformClick()
                                  Return True
                              End Function
            ' Inventory › Purchase: the vendor's products listed, 2 units (of 12) of each bought, typed
            ' after a 5 dropped by Escape and a letter the screen refuses.
            Window.Watch(Sub()
                             ClickItem(Window, "INVPurchase")
                             Dim Purchase As Control = Window.TopScreen()
                             Dim Vendors As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Purchase, "cmbVendors")
                             Vendors.SelectedIndex = Enumerable.Range(0, Vendors.Items.Count).First(Function(i) CType(Vendors.Items(i).DataValue, FinancialEntity).EntityID = Goods.Vendor.EntityID)
                             Handle(Purchase, "timLoadProducts_Tick")
                             Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Purchase, "gridPO")
                             Grid.Focus()
                             For Each r As UltraGridRow In Rows(Purchase, "gridPO")
                                 r.Cells("QtyPurchase").Activate()
                                 Press(Grid, "5" & ChrW(Keys.Escape) & "k" & vbTab & "2" & vbTab)
                             Next
                             Handle(Purchase, "cmdSave_Click")
                         End Sub)
            ' The order prints as it is saved; Mono's printing fails, in a popup (README).
            For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
                Popup.Close()
            Next
            ' Inventory › Receive: the vendor's order opened from the list, all it ordered received.
            Dim Stocked As Integer() = Goods.Products.Select(Function(p) Goods.OnHand(p) + 24).ToArray
            Dim Received As List(Of String) = Nothing
            Dim TabbedTo As New List(Of String)
            Window.Watch(Sub()
                             ClickItem(Window, "INVReceive")
                             Dim Orders As Control = Window.TopScreen()
                             Rows(Orders, "gridPOS").Last(Function(r) CInt(r.Cells("PrimaryEntityID").Value) = Goods.Vendor.EntityID).Selected = True
                             Handle(Orders, "gridPriceLists_DoubleClick")
                             Dim Receive As Control = Window.TopScreen()
                             Received = Rows(Receive, "gridPO").Select(Function(r) CStr(r.Cells("Code").Value)).ToList
                             ' Each line's units received typed, then Tab on to its unit cost (the group's next column).
                             Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Receive, "gridPO")
                             Grid.Focus()
                             For Each r As UltraGridRow In Rows(Receive, "gridPO")
                                 r.Cells("UnitsReceived").Activate()
                                 Press(Grid, "2" & vbTab)
                                 TabbedTo.Add(Grid.ActiveCell.Column.Key)
                             Next
                             Handle(Receive, "cmdSave_Click")
                         End Sub)
            Assert.Equal(Goods.Products.Select(Function(p) CStr(p.OrderCode)), Received)
            Assert.Equal({"UnitCost", "UnitCost"}, TabbedTo)
            Assert.Equal(Stocked, Goods.Products.Select(Function(p) Goods.OnHand(p)))
            CloseScreens(Window)

            ' Orders › Edit Orders: each resident picked and his lines entered by code and
            ' quantity; saved, the first is posted at once, the second by Post.
            Dim Lines As Integer()() = {New Integer() {2, 1}, New Integer() {1, 0}}
            Window.Watch(Sub()
                             ClickItem(Window, "Edit Orders")
                             Dim Screen As ucResidentOrders = DirectCast(Window.TopScreen(), ucResidentOrders)
                             For b As Integer = 0 To 1
                                 Screen.GetType.GetMethod("UcAccountFind1_ResidentSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Buyers(b), True})
                                 Dim Orders As ucOrders = DirectCast(Window.TopScreen(), ucOrders)
                                 For i As Integer = 0 To 1
                                     If Lines(b)(i) = 0 Then Continue For
                                     MainWindowTests.Find(Of ucIntegerEdit)(Orders, "nmCode").Value = Goods.Products(i).OrderCode
                                     Handle(Orders, "nmCode_KeyPress", New KeyPressEventArgs(ChrW(13)))
                                     MainWindowTests.Find(Of ucIntegerEdit)(Orders, "nmQty").Value = Lines(b)(i)
                                     Handle(Orders, "nmQty_KeyPress", New KeyPressEventArgs(ChrW(13)))
                                 Next
                                 PostNow = (b = 0)
                                 Handle(Orders, "cmdSave_Click")
                             Next
                             Handle(Screen, "cmdSend_Click")
                         End Sub)
            Assert.Equal(2, Shown.Count)
            Dim Sales As Invoice() = Buyers.Select(Function(b) SalesOf(b).Single()).ToArray
            Assert.NotEqual(Sales(0).InvoiceID, Sales(1).InvoiceID)
            ' 2 soaps at 2.50 taxed 8 % and a comb at 1.25; a soap.
            Assert.Equal({665, 270}, Sales.Select(Function(i) CInt(i.TotalAmount)))
            Assert.Equal({2000L - 665, 2000L - 270}, Buyers.Select(Function(b) CLng(b.GetPrimaryAccountBalance)))
            Dim Posted As New PreorderList
            Posted.DBFind(PreorderList.DBFindEnum.AllPostedPreordersBeforeThisDate, Now.AddDays(1))
            Assert.Equal({3, 1}, Buyers.Select(Function(b) Posted.Cast(Of Preorder).Where(Function(l) l.OrderEntityID = b.EntityID).Sum(Function(l) l.Quantity)))
            Assert.Equal({Stocked(0) - 3, Stocked(1) - 1}, Goods.Products.Select(Function(p) Goods.OnHand(p)))
            CloseScreens(Window)

            ' Orders › Credit Orders: the first resident's two lines, each showing its price, credited
            ' on one screen with the keyboard, each for the reason picked in its row by its first
            ' letter (the site has reasons, so one is required): a soap for one that credits
            ' inventory, then Tab on to the comb's row, the comb for one that does not, its reason
            ' cell first passed by with no pick; the soap's reason entered again and left by Escape,
            ' then Save, whose box says the comb needs a reason, before one click on the comb's
            ' reason. Posted, both are paid back; only the soap returns to stock.
            Damaged = NewReason("DAMAGED", True)
            Missing = NewReason("MISSING", False)
            Window.Watch(Sub()
                             ClickItem(Window, "Credit Orders")
                             Dim Screen As ucResidentOrders = DirectCast(Window.TopScreen(), ucResidentOrders)
                             Screen.GetType.GetMethod("UcAccountFind1_ResidentSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Buyers(0), True})
                             Dim Credit As Control = Window.TopScreen()
                             Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Credit, "gridTransactions")
                             Dim LineOf = Function(p As Product) Rows(Credit, "gridTransactions").Single(Function(r) CInt(r.Cells("ProductID").Value) = p.ProductID)
                             Handle(Credit, "lblShowCreditReasons_Click")
                             Assert.Equal({modMisc.MoneyFormat(250), modMisc.MoneyFormat(125)}, Goods.Products.Select(Function(p) LineOf(p).Cells("DisplayResidentPrice").Text))
                             Grid.Focus()
                             LineOf(Goods.Products(0)).Cells("QtyPendingCredit").Activate()
                             ' Credit, Reason; then Item, Description, Price, Qty, Prior, Credit and Reason of the next row.
                             Press(Grid, "1" & vbTab & "D" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "1" & vbTab & vbTab)
                             Click(Grid, LineOf(Goods.Products(0)).Cells("CreditReasonDisplay"))
                             Press(Grid, ChrW(Keys.Escape))
                             Handle(Credit, "cmdSave_Click")
                             Click(Grid, LineOf(Goods.Products(1)).Cells("CreditReasonDisplay"))
                             Press(Grid, "M" & vbTab)
                             Handle(Credit, "cmdSave_Click")
                             Handle(Screen, "cmdSend_Click")
                         End Sub)
            Assert.Equal(2000L - 665 + 270 + 125, CLng(Buyers(0).GetPrimaryAccountBalance))
            Assert.Equal({Stocked(0) - 2, Stocked(1) - 1}, Goods.Products.Select(Function(p) Goods.OnHand(p)))
            Assert.Equal(3, Shown.Count)
            Assert.Contains(Shown, Function(m) m.Contains(" requires a reason be set."))
            CloseScreens(Window)

            ' Orders › Reports: each sale viewed with its residents' lines.
            Dim Texts As New List(Of String)
            For Each Sale As Invoice In Sales
                Window.Watch(Sub() ClickItem(Window, "Invoice Reports"))
                Dim Reports As Control = Window.TopScreen()
                Dim Choices As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(Reports, "cmbInvoices")
                Choices.SelectedIndex = Enumerable.Range(0, Choices.Items.Count).First(Function(i) CLng(Choices.Items(i).DataValue) = Sale.InvoiceID)
                For Each Box As CheckBox In ReportScreenViewTests.Boxes(Reports)
                    Box.Checked = Box.Name = "chkResidentDetails"
                Next
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Reports, "cmdView").PerformClick())
                Texts.Add(String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText())))
                CloseScreens(Window)
            Next
            For b As Integer = 0 To 1
                Assert.Contains(Buyers(b).Name, Texts(b))
                Assert.Contains(modMisc.MoneyFormat(Sales(b).TotalAmount), Texts(b))
                Assert.Contains(Goods.Products(0).ShortDescription, Texts(b))
            Next
            Assert.Contains(Goods.Products(1).ShortDescription, Texts(0))
            Assert.DoesNotContain(Goods.Products(1).ShortDescription, Texts(1))
            ' Orders › Mass Credit offers the invoice posted by Post (the finalized one): its soap
            ' credited for a reason that does not credit inventory, confirmed, and posted on
            ' Credit Orders.
            Dim Offered As New List(Of Long)
            Dim Told As New List(Of String)
            Dim Crediting As Boolean = False
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmMassCredit Then
                                      If Crediting Then Return True
                                      Crediting = True
                                      Dim Pick = Sub(Combo As String, Value As Long)
                                                     Dim c As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, Combo)
                                                     If Combo = "cmbInvoices" Then Offered.AddRange(Enumerable.Range(0, c.Items.Count).Select(Function(i) CLng(c.Items(i).DataValue)))
                                                     c.SelectedIndex = Enumerable.Range(0, c.Items.Count).First(Function(i) CLng(c.Items(i).DataValue) = Value)
                                                 End Sub
                                      Try
                                          Pick("cmbInvoices", Sales(1).InvoiceID)
                                          Pick("cmbProducts", Goods.Products(0).ProductID)
                                          Pick("cmbReason", Missing.CreditReasonID)
                                          MainWindowTests.Find(Of Button)(f, "cmdOK").PerformClick()
                                      Catch ex As Exception
                                          Told.Add(ex.ToString)
                                      End Try
                                      If f.Visible Then f.Close()
                                      Return True
                                  End If
                                  Told.Add(MessageOf(f))
                                  Return FixMistakesTests.AnswerYes(f)
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Mass Credit"))
            Assert.Contains(Sales(1).InvoiceID, Offered)
            Assert.True(Told.Any(Function(m) m.Contains("Credits Prepared")), String.Join(vbLf, Told))
            Window.Watch(Sub()
                             ClickItem(Window, "Credit Orders")
                             Handle(Window.TopScreen(), "cmdSend_Click")
                         End Sub)
            Assert.Equal(2000L, CLng(Buyers(1).GetPrimaryAccountBalance))
            Assert.Equal({Stocked(0) - 2, Stocked(1) - 1}, Goods.Products.Select(Function(p) Goods.OnHand(p)))
            Assert.Equal(3, Shown.Count)
        Finally
            CloseScreens(Window)
            Window.Close()
            Goods.Dispose()
            ' The reasons put away, so other credits need none.
            For Each Reason As CreditReason In {Damaged, Missing}
                If Reason Is Nothing Then Continue For
                Reason.IsActive = False
                Reason.DBUpdate()
            Next
            Options.EnableOnsiteInventory = False
            Options.CommissaryPostingPrompt = False
        End Try
    End Sub

    ''' <summary>
    ''' Orders › Credit Orders with the keyboard: on a posted line of 2 soaps, 8 typed into the
    ''' credit cell and left by Tab is refused by the screen's check, 2 is taken; saved and posted,
    ''' the credit pays the resident back.
    ''' </summary>
    <Fact>
    Public Sub ACreditQuantityTypedIntoTheGridIsCheckedAndPosted()
        Globals.GlobalSettings.UserOptions.EnableOnsiteInventory = True
        Using Goods As New Stock({250}, 0)
            ' The order posted at once (the soap's stock not counted).
            Dim Stocked As New InventoryProductList
            Stocked.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, Goods.Products(0).ProductID)
            Stocked(0).IsQtyTracked = False
            Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Cast(Of FinancialEntity).First(Function(f) f.EntityID = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)
            Dim Store As New FinancialEntityList
            Store.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Fund.CustomerID)
            Dim Buyer As FinancialEntity = OpenSite.OpenEntity("CYK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
            Dim Order As New PreorderList
            Order.AddPreorder(Goods.Products(0), Buyer, Fund, CStr(Goods.Products(0).OrderCode), 2, 0L, 0, False, Buyer.GetResidentPrices(Store(0)), Store(0), True, Stocked)
            Order.DBUpdate()
            Fund.Invoice(Globals.GlobalSettings.Database, "", False, Now, Now, "", True, False, Fund.EntityID, True, Nothing, Nothing, Buyer.EntityID, Buyer.PrimaryBankAccountID, False, False, -1)
            Assert.Equal(1500L, CLng(Buyer.GetPrimaryAccountBalance))
            Dim Window As New ScreenEntries
            Dim Taken As New List(Of Integer)
            Try
                Window.Watch(Sub()
                                 ClickItem(Window, "Credit Orders")
                                 Dim Screen As ucResidentOrders = DirectCast(Window.TopScreen(), ucResidentOrders)
                                 Screen.GetType.GetMethod("UcAccountFind1_ResidentSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Buyer, True})
                                 Dim Credit As Control = Window.TopScreen()
                                 Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Credit, "gridTransactions")
                                 Grid.Focus()
                                 For Each Typed As String In {"8", "2"}
                                     Grid.Rows(0).Cells("QtyPendingCredit").Activate()
                                     Press(Grid, Typed & vbTab)
                                     Taken.Add(CInt(Grid.Rows(0).Cells("QtyPendingCredit").Value))
                                 Next
                                 Handle(Credit, "cmdSave_Click")
                                 Handle(Screen, "cmdSend_Click")
                             End Sub)
            Finally
                CloseScreens(Window)
                Window.Close()
                Globals.GlobalSettings.UserOptions.EnableOnsiteInventory = False
            End Try
            Assert.Equal({0, 2}, Taken)
            Assert.Equal(2000L, CLng(Buyer.GetPrimaryAccountBalance))
        End Using
    End Sub

    ''' <summary>
    ''' Keys typed into the grid's current cell as the message loop hands them on: each offered
    ''' first to the keys the controls process (Tab), else given to the focused editor (or the grid)
    ''' as its key-down and character messages. With neither focused the keys are lost.
    ''' </summary>
    Friend Shared Sub Press(ByVal Grid As UltraGrid, ByVal Typed As String)
        For Each k As Char In Typed
            Dim Target As Control = If(Grid.IsCurrentCellInEditMode AndAlso Grid.EditingControl IsNot Nothing AndAlso Grid.EditingControl.Focused, Grid.EditingControl, Grid)
            Assert.True(Target.Focused, "The grid has lost the keyboard before " & AscW(k))
            Dim Down As Message = Message.Create(Target.Handle, &H100, New IntPtr(AscW(k)), IntPtr.Zero)
            If Target.PreProcessControlMessage(Down) = PreProcessControlState.MessageProcessed Then Continue For
            For Each m As Message In {Down, Message.Create(Target.Handle, &H102, New IntPtr(AscW(k)), IntPtr.Zero)}
                GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {m})
            Next
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>A click of the left button in the middle of the cell, as the grid's window gets it.</summary>
    Private Shared Sub Click(ByVal Grid As UltraGrid, ByVal Cell As UltraGridCell)
        Dim View As DataGridView = Grid
        Dim Box As System.Drawing.Rectangle = View.GetCellDisplayRectangle(View.Columns(Cell.Column.Key).Index, Cell.Row.Index, False)
        Dim At As New IntPtr((Box.Y + Box.Height \ 2) << 16 Or (Box.X + Box.Width \ 2))
        For Each Msg As Integer In {&H201, &H202}
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {Message.Create(Grid.Handle, Msg, New IntPtr(If(Msg = &H201, 1, 0)), At)})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>The resident's sales invoices (credits left out).</summary>
    Friend Shared Function SalesOf(ByVal Resident As FinancialEntity) As IEnumerable(Of Invoice)
        Dim Invoices As New InvoiceList
        Invoices.DBFind(InvoiceList.DBFindEnum.OrdersWithEntity, Resident.EntityID)
        Return Invoices.Cast(Of Invoice).Where(Function(i) Not i.IsCredit).ToList
    End Function

    ''' <summary>
    ''' Program › Import/Export: a product imported from the site's product file is stocked at the
    ''' first inventory location, so Import Inventory Products then sets its bin locations there.
    ''' </summary>
    <Fact>
    Public Sub AnImportedProductTakesItsBinLocationsFromTheInventoryProductImport()
        Dim Code As Integer = FreeCode(1)
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 5).ToUpper
        Dim Location As FinancialEntity = Globals.GlobalSettings.InventoryLocations(0)
        Dim Folder As String = Globals.GlobalSettings.StationConfig.SiteFolder
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "menu.txt"), Code & "||1.00|1.50|0|IMPORTED " & Tag & "|1" & vbCrLf)
        Dim Bins As String = Path.Combine(Path.GetTempPath(), "bins" & Tag & ".txt")
        File.WriteAllText(Bins, Location.Name & ";" & Code & ";A1;B2;C3;D4" & vbCrLf)
        Globals.GlobalSettings.UserOptions.UseSecureFileDialog = True
        Dim Window As New ScreenEntries
        Dim Shown As New List(Of String)
        Try
            Window.OnDialog = Function(f As Form)
                                  Shown.Add(MessageOf(f))
                                  If Not TypeOf f Is frmSecureFileExplorer Then Return False
                                  DirectCast(f, frmSecureFileExplorer).SelectedPath = Bins
                                  f.DialogResult = DialogResult.OK
                                  Return True
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Import Products"))
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Import Inventory Products"))
        Finally
            Globals.GlobalSettings.UserOptions.UseSecureFileDialog = False
            Window.Close()
            File.Delete(Bins)
        End Try
        Assert.Equal("MessageBoxForm: [Import Complete]", Shown.Last)
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.ByOrderCode, Code)
        Assert.Equal({"IMPORTED " & Tag, "150"}, {Products(0).ShortDescription, CStr(Products(0).SalePrice)})
        Dim Stocked As New InventoryProductList
        Stocked.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, Location.EntityID, Products(0).ProductID)
        Assert.Equal({"A1", "B2", "C3", "D4"}, {Stocked(0).BinLocation1, Stocked(0).BinLocation2, Stocked(0).BinLocation3, Stocked(0).BinLocation4})
    End Sub

    ''' <summary>
    ''' Inventory › Vendor Purchase Guide: the vendor chosen and viewed, its report lists the
    ''' products it sells at the location with its price.
    ''' </summary>
    <Fact>
    Public Sub TheVendorPurchaseGuideListsTheVendorsProductsAtTheLocation()
        Using Goods As New Stock({250, 125}, 0)
            Dim Window As New ScreenEntries
            Dim Shown As New List(Of String)
            Dim Text As String = ""
            Try
                Window.OnDialog = Function(f As Form)
                                      Shown.Add(MessageOf(f))
                                      If Not TypeOf f Is frmINVVendorCompareReport Then Return False
                                      Dim Vendors As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbVendor1")
                                      Vendors.SelectedIndex = Enumerable.Range(1, Vendors.Items.Count - 1).First(Function(i) CType(Vendors.Items(i).DataValue, FinancialEntity).EntityID = Goods.Vendor.EntityID)
                                      Dim Locations As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbInventoryLocations")
                                      Locations.SelectedIndex = Enumerable.Range(0, Locations.Items.Count).First(Function(i) CType(Locations.Items(i).DataValue, FinancialEntity).EntityID = Goods.Location.EntityID)
                                      Try
                                          Handle(f, "cmdView_Click")
                                      Catch ex As Exception
                                          Shown.Add(ex.Message)
                                          f.Close()
                                      End Try
                                      Return True
                                  End Function
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Vendor Purchase Guide"))
                Text = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Finally
                CloseScreens(Window)
                Window.Close()
            End Try
            Assert.Equal({"frmINVVendorCompareReport"}, Shown.Select(Function(d) d.Split(":"c)(0)))
            Assert.Contains(Goods.Vendor.DisplayName, Text)
            For Each p As Product In Goods.Products
                ' 6.00 a unit of 12, the main vendor's price a piece.
                Assert.Matches(p.OrderCode & " +" & p.ShortDescription & " +" & System.Text.RegularExpressions.Regex.Escape(modMisc.MoneyFormatShort(50)) & " " & ChrW(171), Text)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Inventory › Vendor Order Report on a machine that writes dates day first: its Last Month
    ''' preset sets the first and the last day of last month.
    ''' </summary>
    <Fact>
    Public Sub TheVendorOrderReportsLastMonthIsLastMonthWhereDatesAreDayFirst()
        Dim Window As New ScreenEntries
        Dim Dates As New List(Of Date)
        Dim Shown As New List(Of String)
        Try
            Window.OnDialog = Function(f As Form)
                                  Shown.Add(MessageOf(f))
                                  If Not TypeOf f Is frmINVVendorOrdersReport Then Return False
                                  ' The preset is picked where the dialog runs, in a day-first culture.
                                  Dim SavedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                                  Try
                                      Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                                      Dim Quick As Infragistics.Win.UltraWinEditors.UltraComboEditor = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbQuickDates")
                                      Quick.SelectedIndex = Enumerable.Range(0, Quick.Items.Count).First(Function(i) Quick.Items(i).DisplayText = "Last Month")
                                      For Each Box As String In {"dtStartDate", "dtEndDate"}
                                          Dates.Add(CDate(MainWindowTests.Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, Box).Value))
                                      Next
                                  Catch ex As Exception
                                      Shown.Add(ex.ToString)
                                  Finally
                                      Threading.Thread.CurrentThread.CurrentCulture = SavedCulture
                                  End Try
                                  f.Close()
                                  Return True
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Vendor Order Report"))
        Finally
            Window.Close()
        End Try
        Dim First As Date = New Date(Date.Today.Year, Date.Today.Month, 1).AddMonths(-1)
        Assert.True(Dates.Count = 2, String.Join(vbLf, Shown))
        Assert.Equal({First, First.AddMonths(1).AddDays(-1)}, Dates.Select(Function(d) d.Date))
    End Sub

    ''' <summary>
    ''' Orders › Menus › View: the order menu lists the products by code with their prices on the
    ''' store's price list, and not a product the list does not price.
    ''' </summary>
    <Fact>
    Public Sub TheOrderMenuListsTheProductsAtTheStoresPrices()
        Using Goods As New Stock({250, 125, 0}, 0)
            Dim Window As New ScreenEntries
            Dim Shown As New List(Of String)
            Dim Text As String = ""
            Try
                Window.OnDialog = Function(f As Form)
                                      Shown.Add(MessageOf(f))
                                      Return False
                                  End Function
                Window.Watch(Sub()
                                 ClickItem(Window, "Menus")
                                 Handle(Window.TopScreen(), "cmdView_Click")
                             End Sub)
                Text = String.Join(" ", MainWindowTests.Find(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(Window.TopScreen(), "Viewer1").Document.Pages.Select(Function(Page) Page.GetText()))
            Finally
                CloseScreens(Window)
                Window.Close()
            End Try
            Assert.True(Shown.Count = 0, String.Join(vbLf, Shown))
            For i As Integer = 0 To 1
                Assert.Matches(Goods.Products(i).OrderCode & " +" & Goods.Products(i).ShortDescription & " +" & System.Text.RegularExpressions.Regex.Escape(modMisc.MoneyFormatShort({250, 125}(i))), Text)
            Next
            Assert.DoesNotContain(Goods.Products(2).ShortDescription, Text)
        End Using
    End Sub

    ''' <summary>
    ''' Vending Machines › Edit Locations: a new location named, a product typed by its code into
    ''' slot A1 and saved: the location keeps the product in that slot.
    ''' </summary>
    <Fact>
    Public Sub AVendingLocationKeepsTheProductTypedIntoASlot()
        Using Goods As New Stock({250}, 0)
            Dim Name As String = "Hall " & Guid.NewGuid.ToString("N").Substring(0, 5)
            Dim Window As New ScreenEntries
            Dim Shown As New List(Of String), Handled As New List(Of Form)
            Try
                Window.OnDialog = Function(f As Form)
                                      ' The edit dialog is worked once its Load has the new location's name.
                                      If Handled.Contains(f) OrElse (TypeOf f Is frmVendingLocationEdit AndAlso DirectCast(f, frmVendingLocationEdit).VendingLoc Is Nothing) Then Return True
                                      Handled.Add(f)
                                      Shown.Add(MessageOf(f))
                                      Try
                                          If TypeOf f Is frmVendingLocationList Then
                                              Handle(MainWindowTests.Find(Of ucVendingLocationLIst)(f, "UcVendingLocationLIst1"), "lblAdd_Click")
                                              f.Close()
                                          ElseIf TypeOf f Is frmGetInfo Then
                                              MainWindowTests.Find(Of Control)(f, "txtData").Text = Name
                                              Handle(f, "cmdOK_Click")
                                          ElseIf TypeOf f Is frmVendingLocationEdit Then
                                              ' The code typed and Enter, the slot typed and Enter; saved.
                                              MainWindowTests.Find(Of ucIntegerEdit)(f, "nmCode").Text = CStr(Goods.Products(0).OrderCode)
                                              Handle(f, "nmCode_KeyPress", New KeyPressEventArgs(ChrW(13)))
                                              MainWindowTests.Find(Of Control)(f, "txtVendNumValue").Text = "a1"
                                              Handle(f, "txtRowValue_KeyPress", New KeyPressEventArgs(ChrW(13)))
                                              Handle(f, "cmdOK_Click")
                                          Else
                                              Return False
                                          End If
                                      Catch ex As Exception
                                          Shown.Add(ex.ToString)
                                          f.Close()
                                      End Try
                                      Return True
                                  End Function
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "EditVendLocations"))
            Finally
                Window.Close()
            End Try
            Assert.Equal({"frmVendingLocationList", "frmGetInfo", "frmVendingLocationEdit"}, Shown.Select(Function(d) d.Split(":"c)(0)))
            Dim Locations As New VendingLocationList
            Locations.DBFind(True, VendingLocationList.DBFindEnum.All, 0)
            Dim Hall As VendingLocation = Locations.Cast(Of VendingLocation).Single(Function(l) l.LocationName = Name)
            Dim Slots As New VendingLocationDetailList
            Slots.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationID, Hall.VendingLocationID)
            Assert.Equal({Goods.Products(0).ProductID & " A1"}, Slots.Cast(Of VendingLocationDetail).Select(Function(d) d.ProductID & " " & d.VendingRow & d.VendingColumn))
        End Using
    End Sub

    ''' <summary>The first of Count order codes the site has not used, within the order entry's code range.</summary>
    Friend Shared Function FreeCode(ByVal Count As Integer) As Integer
        Dim Used As New ProductList
        Used.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        Dim Code As Integer = 2100
        While Enumerable.Range(Code, Count).Any(Function(c) Used.Find(ProductList.FindEnum.ByOrderCode, c) IsNot Nothing)
            Code += Count
        End While
        Return Code
    End Function

End Class
