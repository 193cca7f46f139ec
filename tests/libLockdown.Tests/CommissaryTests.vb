''' <summary>
''' The commissary through the program's own classes against the SQL Server stand-in: a product
''' priced by its price list, a restriction check cutting an order to its limit, and an invoice
''' totalled from its lines and saved.
''' </summary>
Public Class CommissaryTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, while the SiteDatabaseFixture is
    ''' shared. So every test first opens the site on the fixture's database through OpenSite.Open,
    ''' before any DBNew or DBFind runs.
    ''' </summary>
    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    ''' <summary>
    ''' Saves a product in the given group with a random order code from 100000 to 999998, since
    ''' Random.Next leaves out its upper bound. Callers read the code back from p.OrderCode and use
    ''' it as text in menus, imports and invoice lines.
    ''' </summary>
    Private Shared Function NewProduct(ByVal Name As String, ByVal GroupID As Integer) As Product
        Dim p As New Product
        p.ShortDescription = Name
        p.OrderCode = New Random().Next(100000, 999999)
        p.GroupID = GroupID
        ' DBNew has to run before the product is returned, because callers key prices, limits, kit
        ' parts and invoice lines on p.ProductID.
        p.DBNew()
        Return p
    End Function

    ''' <summary>
    ''' Saves an active price of the product on the given list, with the site price equal to the
    ''' resident price. TaxRate is on the scale where 8250 gives 8.25%: 3 x 250 = 750, and 8.25% of
    ''' 750 is 61.875, taken as 62.
    ''' </summary>
    Private Shared Function NewPrice(ByVal PriceList As PriceList, ByVal Product As Product, ByVal ResidentPrice As Integer, ByVal TaxRate As Integer) As ProductPrice
        Dim Price As New ProductPrice
        Price.PriceListID = PriceList.PriceListID
        Price.ProductID = Product.ProductID
        Price.ResidentPrice = ResidentPrice
        Price.SitePrice = ResidentPrice
        Price.TaxRate = TaxRate
        Price.IsActive = True
        Price.DBNew()
        Return Price
    End Function

    ''' <summary>
    ''' Saves an active price list whose markup method is Manual. Its PriceListID is what NewPrice
    ''' and CustomerDetail link to.
    ''' </summary>
    Private Shared Function NewPriceList(ByVal Name As String) As PriceList
        Dim PriceList As New PriceList
        PriceList.Name = Name
        PriceList.MarkupMethod = PriceList.MarkupMethodEnum.Manual
        PriceList.IsActive = True
        PriceList.DBNew()
        Return PriceList
    End Function

    <Fact>
    Public Sub AProductIsPricedWithTaxByThePriceOfItsPriceList()
        Dim Soap As Product = NewProduct("SOAP", 0)
        Dim Standard As PriceList = NewPriceList("Standard")
        Dim Other As PriceList = NewPriceList("Other")
        Dim Price As ProductPrice = NewPrice(Standard, Soap, 250, 8250)
        ' The web price and WebTaxable are changed after DBNew, so DBUpdate must write them before
        ' the list is read back from the database.
        Price.WebPrice = 300
        Price.WebTaxable = False
        Price.DBUpdate()
        ' A second price of the same product on another list, which would change the Standard
        ' results if the find by PriceListID returned it.
        NewPrice(Other, Soap, 999, 0)

        Dim Prices As New ProductPriceList
        Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, Standard.PriceListID)
        Dim Found As ProductPrice = Prices.Find(ProductPriceList.FindEnum.ByProductID, Soap.ProductID)
        Assert.Equal("Standard", Found.Pricelist.Name)
        ' 3 x 2.50 plus 8.25% tax of 0.62; the web channel has its own price and is not taxed.
        Assert.Equal(812L, Found.Cost(3, True, ProductPrice.CostTypeEnum.Resident))
        ' With tax not asked for, the cost is 3 x 250 = 750 alone.
        Assert.Equal(750L, Found.Cost(3, False, ProductPrice.CostTypeEnum.Resident))
        ' The web cost is 2 x 300 = 600 with no tax added, although tax is asked for, because
        ' WebTaxable was set False.
        Assert.Equal(600L, Found.Cost(2, True, ProductPrice.CostTypeEnum.Web))
    End Sub

    ''' <summary>
    ''' Each helper takes a cost, a rate as a fraction and an exempt part that is left unmarked. In
    ''' the first case 200 of 1000 is exempt, so 800 is marked: 800 / (1 - 0.25) = 1066.67, rounded
    ''' to 1067, and adding the 200 back gives 1267.
    ''' </summary>
    <Fact>
    Public Sub MarkupAndMarkonPriceTheNonExemptPartOfTheSitePrice()
        ' Markup is a margin of the final price, markon an addition to the cost.
        Assert.Equal(1267, ProductPrice.MarkupPrice(1000, 0.25, 200))
        ' As a markon, the same 800 becomes 800 x 1.25 = 1000, and with the 200 back the result is
        ' 1200.
        Assert.Equal(1200, ProductPrice.MarkonPrice(1000, 0.25D, 200))
        ' Tax of 7000, which is 7%, on the whole 1267 comes to 88.69, rounded to 89.
        Assert.Equal(1267 + 89, ProductPrice.MarkupPlusTaxPrice(1000, 0.25, True, 200, 7000, 0))
        ' Here the 7% is taken on 1100, that is 1200 less the last argument of 100, which gives
        ' 77.
        Assert.Equal(1200 + 77, ProductPrice.MarkonPlusTaxPrice(1000, 0.25, True, 200, 7000, 100))
        ' With the taxable flag False, no tax is added to the 1200.
        Assert.Equal(1200, ProductPrice.MarkonPlusTaxPrice(1000, 0.25, False, 200, 7000, 0))
        ' A percentage on the 0-100 scale is refused, and an exempt part above the price is not marked.
        Assert.Equal(0, ProductPrice.MarkupPrice(1000, 25.0, 0))
        ' A cost of 150 is below the 200 exempt part, so it comes back unmarked.
        Assert.Equal(150, ProductPrice.MarkonPrice(150, 0.25D, 200))
        ' MarkupPercentage measures the margin against the price: (1000 - 750) / 1000 = 25%.
        Assert.Equal(25.0, ProductPrice.MarkupPercentage(750, 1000), 6)
        ' MarkonPercentage measures against the cost: (1000 - 800) / 800 = 25%.
        Assert.Equal(25.0, ProductPrice.MarkonPercentage(800, 1000), 6)
    End Sub

    ''' <summary>
    ''' Saves an active restriction, attaches the given limit to it, opens a new resident and
    ''' assigns the restriction to that resident, then returns the resident. The restriction is
    ''' saved first because both the limit and the assignment need its RestrictionID.
    ''' </summary>
    Private Shared Function NewLimitedResident(ByVal Limit As RestrictionLimit, Optional ByVal CanOverride As Boolean = False) As FinancialEntity
        Dim r As New Restriction
        ' A random suffix keeps restriction names apart between tests that share the database.
        r.Name = "Limit " & Guid.NewGuid.ToString("N").Substring(0, 6)
        r.IsActive = True
        r.IsOverridable = CanOverride
        ' Every day flag is set, so the limit does not depend on the weekday the test runs on.
        r.IsActiveMonday = True : r.IsActiveTuesday = True : r.IsActiveWednesday = True : r.IsActiveThursday = True
        r.IsActiveFriday = True : r.IsActiveSaturday = True : r.IsActiveSunday = True
        r.DBNew()
        Limit.RestrictionID = r.RestrictionID
        Limit.DBNew()
        ' Resident codes get random suffixes too, so each call yields a separate entity carrying
        ' only this restriction.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RST" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim a As New RestrictionAssignment
        a.RestrictionID = r.RestrictionID
        a.EntityID = Resident.EntityID
        a.DBNew()
        Return Resident
    End Function

    <Fact>
    Public Sub ARestrictionCheckCutsAnOrderOverTheLimitOfTheResidentsRestriction()
        Dim Stamps As Product = NewProduct("STAMPS", 0)
        Dim Resident As FinancialEntity = NewLimitedResident(New RestrictionLimit With {.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct, .ProductID = Stamps.ProductID, .QtySingle = 2})
        Dim Free As FinancialEntity = OpenSite.OpenEntity("FRE" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)

        Dim Check As New RestrictionCheck With {.Resident = Resident}
        ' A check-only pass never raises RestrictionApplied, as the override test shows, so the
        ' limit is simply applied.
        Check.SetRestrictionCheckOnly()
        Dim Quantity As Integer = 5
        Dim Response As SetQuantityResponse = Nothing
        ' Check returns the allowed quantity and also lowers the ByRef Quantity, here from 5 to
        ' the QtySingle of 2. It also fills Response with the reason.
        Assert.Equal(2, Check.Check(Stamps, Nothing, Quantity, Response))
        Assert.Equal(2, Quantity)
        Assert.Equal(SetQuantityResponse.SetQuantityResponseType.RestrictionLimit, Response.Type)

        ' The same check object is reused for a resident with no restriction assignment. Quantity
        ' and Response are reset because the previous call changed them.
        Check.Resident = Free
        Quantity = 5
        Response = Nothing
        ' No limit applies to this resident, so all 5 pass.
        Assert.Equal(5, Check.Check(Stamps, Nothing, Quantity, Response))
    End Sub

    ''' <summary>
    ''' Handler for the shared RestrictionApplied event that allows every limit it is asked about.
    ''' </summary>
    Private Shared Sub OverrideEveryLimit(ByVal e As RestrictionCheck.RestrictionAppliedEventArgs)
        e.Override = True
    End Sub

    <Fact>
    Public Sub AnOverridableRestrictionAsksAndLetsTheLineThroughOnlyWhenOverridden()
        Dim Radio As Product = NewProduct("RADIO", 0)
        Dim Resident As FinancialEntity = NewLimitedResident(New RestrictionLimit With {.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct, .ProductID = Radio.ProductID, .QtySingle = 1}, True)
        Dim Quantity As Integer = 3
        ' RestrictionApplied is shared, so the handler would stay attached for every later
        ' RestrictionCheck. RemoveHandler in Finally detaches it even when an assertion fails.
        AddHandler RestrictionCheck.RestrictionApplied, AddressOf OverrideEveryLimit
        Try
            Dim Check As New RestrictionCheck With {.Resident = Resident}
            ' This pass is not check-only, so the overridable limit of 1 raises the event and the
            ' handler sets Override. All 3 pass, and Quantity stays at 3.
            Assert.Equal(3, Check.Check(Radio, Nothing, Quantity, Nothing))

            ' A check-only pass never asks, so the limit holds.
            Check.SetRestrictionCheckOnly()
            ' The same 3 is now cut to the limit of 1.
            Assert.Equal(1, Check.Check(Radio, Nothing, Quantity, Nothing))
        Finally
            RemoveHandler RestrictionCheck.RestrictionApplied, AddressOf OverrideEveryLimit
        End Try
    End Sub

    <Fact>
    Public Sub AnAmountLimitCountsThePriceAndTheLinesTheOrderAlreadyHolds()
        Dim Coffee As Product = NewProduct("COFFEE", 0)
        Dim Price As ProductPrice = NewPrice(NewPriceList("Coffee"), Coffee, 300, 0)
        ' AmountSingle caps the money spent on the product rather than the count.
        Dim Resident As FinancialEntity = NewLimitedResident(New RestrictionLimit With {.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct, .ProductID = Coffee.ProductID, .AmountSingle = 1000})

        Dim Check As New RestrictionCheck With {.Resident = Resident}
        Check.SetRestrictionCheckOnly()
        Dim Quantity As Integer = 10
        ' At 300 each, 1000 / 300 = 3.33, so Quantity falls from 10 to the 3 whole units that fit
        ' within the amount.
        Check.Check(Coffee, Price, Quantity, Nothing)
        Assert.Equal(3, Quantity)

        ' A line of 2 at 3.00 already on the order leaves room for 1 more.
        Check.InvoiceDetails = New InvoiceDetailList
        ' The line is made through the check's own InvoiceDetails list, so the check sees it
        ' without being saved.
        Dim Line As InvoiceDetail = Check.InvoiceDetails.NewInvoiceDetail
        Line.ProductID = Coffee.ProductID
        Line.ResidentPrice = 300
        Line.QtyShipped = 2
        ' Reset to 10, because the first call lowered Quantity to 3.
        Quantity = 10
        Check.Check(Coffee, Price, Quantity, Nothing)
        Assert.Equal(1, Quantity)
    End Sub

    <Fact>
    Public Sub APeriodLimitCountsWhatTheResidentBoughtInThePeriodLessCredits()
        Dim Tuna As Product = NewProduct("TUNA", 0)
        ' The limit is QtyPeriod 6 within Period 7.
        Dim Resident As FinancialEntity = NewLimitedResident(New RestrictionLimit With {.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct, .ProductID = Tuna.ProductID, .QtyPeriod = 6, .Period = 7})
        Dim Bought As New InvoiceDetailList
        ' Two past lines of the resident: 4 shipped with 1 credited two days ago, and 5 shipped
        ' thirty days ago, which is outside the period of 7.
        For Each b In {(Qty:=4, Credited:=1, DaysAgo:=2), (Qty:=5, Credited:=0, DaysAgo:=30)}
            Dim d As InvoiceDetail = Bought.NewInvoiceDetail
            d.OrderEntityID = Resident.EntityID
            d.ProductID = Tuna.ProductID
            d.ProductOrderCode = CStr(Tuna.OrderCode)
            d.QtyShipped = b.Qty
            d.QtyCredited = b.Credited
            d.ResidentPrice = 150
            d.DateFinalized = Today.AddDays(-b.DaysAgo)
        Next
        ' The lines are saved because the check reads the resident's history from the database,
        ' not from Check.InvoiceDetails.
        Bought.DBUpdate()

        ' 4 bought two days ago with 1 credited back count; the purchase of a month ago does not.
        Dim Check As New RestrictionCheck With {.Resident = Resident}
        Check.SetRestrictionCheckOnly()
        Dim Quantity As Integer = 10
        Check.Check(Tuna, Nothing, Quantity, Nothing)
        ' The 6 allowed less the 4 - 1 = 3 already counted leaves 3.
        Assert.Equal(3, Quantity)

        ' NoHistoryCheck skips the purchase history, so the whole allowance of 6 remains.
        Check = New RestrictionCheck With {.Resident = Resident, .NoHistoryCheck = True}
        Check.SetRestrictionCheckOnly()
        Quantity = 10
        Check.Check(Tuna, Nothing, Quantity, Nothing)
        Assert.Equal(6, Quantity)
    End Sub

    <Fact>
    Public Sub AnInvoiceIsTotalledFromItsLinesAndSavedWhenFinalized()
        Dim Candy As Product = NewProduct("CANDY", 0)
        ' The invoice is saved first so that its InvoiceID exists for the lines.
        Dim Invoice As New Invoice
        Invoice.Reference = "INV-" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Invoice.DBNew()
        Dim Lines As New InvoiceDetailList
        For Each q In {(Qty:=3, Price:=125, Tax:=8250), (Qty:=1, Price:=1000, Tax:=0)}
            Dim d As InvoiceDetail = Lines.NewInvoiceDetail
            d.InvoiceID = Invoice.InvoiceID
            d.ProductID = Candy.ProductID
            d.QtyOrdered = q.Qty
            d.QtyShipped = q.Qty
            d.ResidentPrice = q.Price
            d.TaxRate = q.Tax
            ' CalculateTotals works out each line's amounts before DBUpdate writes the lines.
            d.CalculateTotals()
        Next
        Lines.DBUpdate()

        Dim Posting As Transaction = New TransactionList().NewTransaction
        Posting.DatePosted = New Date(2026, 3, 2)
        ' FinalizeInvoice takes the finalized date from the posting's DatePosted, as the last
        ' assertion checks.
        Invoice.FinalizeInvoice(Posting)

        ' The invoice is read back from the database, so the assertions see what was saved rather
        ' than the object in memory.
        Dim Saved As New InvoiceList
        Saved.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, Invoice.InvoiceID)
        ' 3 x 1.25 = 3.75 with 0.31 tax, and 10.00 untaxed.
        Assert.Equal(1375, Saved.Item(0).SubTotalAmount)
        ' 8.25% of 375 is 30.94, which rounds to 31.
        Assert.Equal(31, Saved.Item(0).TaxAmount)
        ' 1375 + 31 = 1406.
        Assert.Equal(1406, Saved.Item(0).TotalAmount)
        Assert.True(Saved.Item(0).IsFinalized)
        Assert.Equal(New Date(2026, 3, 2), Saved.Item(0).DateFinalized)
    End Sub

    ''' <summary>
    ''' Two invoices of 10.00 each at 10% commission, totalled together as the commission reports
    ''' total them: 2.00 of commission, each invoice counted once.
    ''' </summary>
    <Fact>
    Public Sub CommissionOverTwoInvoicesCountsEachInvoiceOnce()
        Dim Candy As Product = NewProduct("CANDY", 0)
        Dim Prices As PriceList = NewPriceList("Commission")
        NewPrice(Prices, Candy, 1000, 0)
        ' The sites' prices loaded, the onsite customer (whose rates new prices take) left as it was.
        Dim Onsite As CustomerDetail = Globals.GlobalSettings.OnsiteCustomerDetail
        ' A new CustomerSite entity, opened with the cash add type. Its CustomerDetail ties it to
        ' the Commission price list.
        Dim Site As FinancialEntity = New FinancialEntityList().NewEntity
        Site.Name = "COMMISSION SITE"
        Site.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite
        Site.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Detail As New CustomerDetail With {.EntityID = Site.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()
        ' LoadCustomerSites runs after the detail is saved, so the reloaded sites include the new
        ' one. The onsite detail is put back right after.
        Globals.GlobalSettings.LoadCustomerSites()
        Globals.GlobalSettings.OnsiteCustomerDetail = Onsite
        Dim Lines As New InvoiceDetailList
        For i As Integer = 1 To 2
            ' CommissionPercent 10000 gives 10% on the same scale as TaxRate, so each invoice of
            ' 1000 yields 100.
            Dim Invoice As New Invoice With {.Reference = "COM-" & Guid.NewGuid.ToString("N").Substring(0, 6), .CommissionPercent = 10000}
            Invoice.DBNew()
            ' Both lines go into one unsaved list, and each names its own invoice, so GetTotals
            ' sees two invoices.
            Dim d As InvoiceDetail = Lines.NewInvoiceDetail
            d.InvoiceID = Invoice.InvoiceID
            d.ProductID = Candy.ProductID
            d.CustomerSiteID = Site.EntityID
            d.QtyOrdered = 1
            d.QtyShipped = 1
            d.ResidentPrice = 1000
        Next

        Dim Commission As Long
        ' GetTotals returns the commission through its ByRef Commission argument: 100 per invoice
        ' over two invoices gives 200.
        Lines.GetTotals("", 0, 0, 0, 0, 0, True, False, False, 0, Commission, True, True, 0, 0, 0, 0)
        Assert.Equal(200L, Commission)
    End Sub

    ''' <summary>
    ''' With weights shown in pounds, a product weight of 2 lb is saved as 32 ounces (32000 thousandths
    ''' of an ounce) and shown again as 2 lb.
    ''' </summary>
    <Fact>
    Public Sub AWeightEnteredInPoundsIsSavedAsItsOunces()
        ' The display option is global, so it is saved here and restored in Finally for tests that
        ' run later.
        Dim Saved As modMisc.MassDisplayFormat = Globals.GlobalSettings.UserOptions.ProductMassDisplayFormat
        Globals.GlobalSettings.UserOptions.ProductMassDisplayFormat = modMisc.MassDisplayFormat.Pound
        Try
            ' ConvertMassToSave reads ProductMassDisplayFormat, so the option must be set to Pound
            ' before these calls.
            Assert.Equal(32000, ConvertMassToSave(2))
            ' The round trip turns the saved 32000 back into 2 in pounds.
            Assert.Equal(2.0, ConvertMassToDisplay(ConvertMassToSave(2)))
        Finally
            Globals.GlobalSettings.UserOptions.ProductMassDisplayFormat = Saved
        End Try
    End Sub

    ''' <summary>
    ''' Lists whose items are built with a row already in a table (the item's own dataset or the
    ''' list's) take them: a row of another table is copied in, one of the list's own stays once.
    ''' </summary>
    <Fact>
    Public Sub AListTakesAnItemWhoseRowIsAlreadyInATable()
        Dim Calls As New IVRCallList
        Calls.Add(New IVRCall)
        Calls.Add(Calls.NewIVRCall)
        Assert.Equal(2, Calls.Count)
        ' The bond list follows the same rule, with NewAutoOffsitBackup as its own factory.
        Dim Bonds As New KioskTransactionBondRelationshipList
        Bonds.Add(New KioskTransactionBondRelationship)
        Bonds.Add(Bonds.NewAutoOffsitBackup)
        Assert.Equal(2, Bonds.Count)
        Dim Lines As New HandheldTransactionList
        ' A handheld line built on its own is taken the same way.
        Lines.Add(New HandheldTransaction)
        Assert.Equal(1, Lines.Count)
    End Sub

    <Fact>
    Public Sub AHandheldLineSoldButNotPaidForBecomesASavedPreorder()
        Dim Chips As Product = NewProduct("CHIPS", 0)
        ' Reloaded after the new product is saved, so CHIPS is among the loaded site products when
        ' the preorders are made.
        Globals.GlobalSettings.LoadSiteProducts()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("HHL" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Lines As New HandheldTransactionList
        Dim Line As HandheldTransaction = Lines.NewHandheldTransaction
        Line.EntityID = Resident.EntityID
        Line.ProductID = Chips.ProductID
        Line.QtySold = 2
        ' One of the 2 sold is paid for, which leaves an unpaid part.
        Line.QtyPaidFor = 1
        ' CreatePreorders saves the preorders itself, as the database find below shows.
        Lines.CreatePreorders()

        Dim Saved As New PreorderList
        ' This finds the resident's unposted preorders. Single also fails if more than one was
        ' made.
        Saved.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Resident.EntityID)
        Assert.Equal(Chips.ProductID, Saved.Cast(Of Preorder).Single.ProductID)
    End Sub

    <Fact>
    Public Sub AnInventoryAdjustmentOfAKitAdjustsItsPartByThePiecesOfTheKit()
        Dim Soup As Product = NewProduct("SOUP", 0)
        Dim SoupCase As Product = NewProduct("SOUP CASE", 0)
        ' The case is saved as a kit, and its part row says it holds 12 of the soup.
        SoupCase.IsKit = True
        SoupCase.DBUpdate()
        Dim Part As New KitProducts With {.KitProductID = SoupCase.ProductID, .PartProductID = Soup.ProductID, .Qty = 12}
        Part.DBNew()
        ' Reloaded after the kit and its part are saved, so the import sees the case as a kit with
        ' its part.
        Globals.GlobalSettings.LoadSiteProducts()
        Dim Inventory As FinancialEntity = Globals.GlobalSettings.InventoryLocations.Cast(Of FinancialEntity).First(Function(i) i.IsActive)

        Dim Adjustment As New InventoryAdjustmentInterface
        ' The import text is a header line of the location's EntityID followed by two empty
        ' pipe-separated fields, then one line of order code and quantity, here 3 cases. The
        ' quantity on hand is asked for a minute ahead of now so that it takes in the adjustment
        ' just made.
        Adjustment.ImportFromString(Inventory.EntityID & "||" & vbCrLf & SoupCase.OrderCode & "|3")
        ' 3 cases of 12 cans.
        Assert.Equal(36, Soup.GetQtyOnHand(Soup.LoadAccounts(Inventory.EntityID), Inventory, Now.AddMinutes(1)))
    End Sub

    <Fact>
    Public Sub AnAssignmentPastItsGradesPromotionPeriodIsPromotedToTheNextGrade()
        ' The job belongs to the current facility, and its random name keeps it apart from other
        ' tests' jobs.
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "KITCHEN" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Job.IsActive = True
        Job.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
        Job.DBNew()
        Dim Grades As New JobPayGradesList
        ' Two grades of 30 days each: HELPER at level 1 promotes automatically, and COOK at level
        ' 2 is the grade above it.
        For Each g In {(Name:="HELPER", Level:=1, Auto:=True), (Name:="COOK", Level:=2, Auto:=False)}
            Dim Grade As JobPayGrade = Grades.NewJobPayGrades
            Grade.JobID = Job.ResidentWorkerJobID
            Grade.Name = g.Name
            Grade.GradeLevel = g.Level
            Grade.IsAutoPromote = g.Auto
            Grade.DaysUntilPromotion = 30
            Grade.IsActive = True
            Grade.DBNew()
        Next
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("JOB" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        ' The assignment starts at HELPER and is backdated 40 days, past HELPER's 30, before it is
        ' saved.
        Dim Assignment As JobAssignment = Resident.CreateJobAssignment(Job, Grades.Item(0), Job.FacilityID)
        Assignment.DateAssigned = Today.AddDays(-40)
        Assignment.DBNew()

        Dim Assignments As New JobAssignmentsList
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByJobID, Job.ResidentWorkerJobID, 0)
        ' AutoPromoteJobs acts on the assignments just found. The list is then found again so that
        ' the assertion reads the saved grade.
        Assignments.AutoPromoteJobs()
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByJobID, Job.ResidentWorkerJobID, 0)
        ' Single also confirms that the promotion left only one active assignment for the job.
        Assert.Equal(Grades.Item(1).PayGradeID, Assignments.Cast(Of JobAssignment).Single.JobPayGradeID)
    End Sub

    ''' <summary>
    ''' Reads the order codes shown by the menu, as text, from the ProductCode column of its
    ''' Products table.
    ''' </summary>
    Private Shared Function MenuCodes(ByVal Menu As ProductMenu) As List(Of String)
        Return Menu.CastToDataSet.Tables("Products").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ProductCode"))).ToList
    End Function

    <Fact>
    Public Sub AKioskMenuGeneratedAgainForAnotherResidentFollowsThatResident()
        Globals.GlobalSettings.LoadSiteProducts()
        ' GUM is put in the first site product group, after LoadSiteProducts has loaded the
        ' groups.
        Dim Gum As Product = NewProduct("GUM", Globals.GlobalSettings.SiteProductGroups.Cast(Of ProductGroup).First.GroupID)
        Globals.GlobalSettings.LoadCustomerSites()
        ' The onsite customer is looked up by the ID stored in the user options, and the gum's
        ' price goes on that customer's price list.
        Dim Onsite As FinancialEntity = Globals.GlobalSettings.CustomerSites.Find(CLng(Globals.GlobalSettings.UserOptions.OnsiteCustomerID("")))
        NewPrice(Onsite.GetPricelist, Gum, 100, 0)
        ' Loaded again so the site products include the new price.
        Globals.GlobalSettings.LoadSiteProducts()
        ' QtySingle 0 lets this resident buy none of the gum.
        Dim Limited As FinancialEntity = NewLimitedResident(New RestrictionLimit With {.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct, .ProductID = Gum.ProductID, .QtySingle = 0})
        Dim Free As FinancialEntity = OpenSite.OpenEntity("KSK" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)

        ' One menu object is generated twice. The second call must replace the first resident's
        ' products rather than add to them.
        Dim Menu As ProductMenu = ProductMenuFactory.Create.KioskMenu()
        Menu.GenerateMenuFor(Free)
        Assert.Contains(CStr(Gum.OrderCode), MenuCodes(Menu))
        Menu.GenerateMenuFor(Limited)
        ' The gum is gone for the limited resident, although the same menu showed it just before.
        Assert.DoesNotContain(CStr(Gum.OrderCode), MenuCodes(Menu))
    End Sub

End Class
