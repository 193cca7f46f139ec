' Wraps one typed row of the Products table so callers read and write product columns through
' properties, with DBNull read as 0, False or "" for several columns. Every constructor hands the
' row to the base class as _Baserow; two of them build a fresh row with defaults through NewData,
' and one wraps a row that already exists. Group lookups go through the site-wide group list on
' GlobalSettings. Inventory figures come from ledger accounts: InventoryBalance finds the account
' for a location and rewinds it to a date. The quantity functions build on it, deriving a kit's
' stock from its parts and reducing availability by unposted preorders.
Imports clDatabase

Public Class Product
    Inherits TableBase

    ''' <summary>
    ''' The typed row that every property reads and writes; it is the same object as
    ''' MyBase._Baserow, so the base class works on the same row.
    ''' </summary>
    Protected _row As dsProducts.ProductsRow

#Region "Constructors"
    ''' <summary>
    ''' Builds a product in a dataset of its own, so the new row belongs to that private dsProducts
    ''' rather than to any list.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsProducts)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without touching its values or adding it anywhere; lists use this to
    ''' hand out products whose edits land directly in their own table.
    ''' </summary>
    Public Sub New(ByRef row As dsProducts.ProductsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As dsProducts)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row in ds.Products, fills the columns listed below and adds it, so the row
    ''' enters the table in the Added state. Columns not set here, such as ExemptAmount or IsKit,
    ''' keep what a new row of the dataset gets, and their getters read the typed property without a
    ''' DBNull check.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsProducts)
        _row = ds.Products.NewProductsRow
        MyBase._Baserow = _row
        _row.SiteID = 0
        _row.OrderCode = 0
        _row.ShortDescription = ""
        _row.SalePrice = 0
        _row.VendorPrice = 0
        _row.TaxRate = 0
        _row.GroupID = 0
        _row.IsActive = True
        _row.LastPurchaseDate = Now
        ' LastCountDate is set through the column name; no property of this class exposes it.
        _row("LastCountDate") = Now
        _row.OnSiteAltExportCode = 0
        ' Until this call the row is detached; after it, the row is counted by the table and by
        ' any list over it.
        ds.Products.AddProductsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property ExemptAmount() As Integer
        Get
            Return _row.ExemptAmount
        End Get
        Set(ByVal Value As Integer)
            _row.ExemptAmount = Value
        End Set
    End Property

    Public Property GroupID() As Integer
        Get
            ' The DBNull check comes first because a typed dataset's property throws on a null
            ' column; a null GroupID therefore reads as 0, which the Group lookup then searches
            ' for.
            Return If(IsDBNull(_row("GroupID")), 0, _row.GroupID)
        End Get
        Set(ByVal Value As Integer)
            _row.GroupID = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return If(IsDBNull(_row("IsActive")), False, _row.IsActive)
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Public Property IsKit() As Boolean
        Get
            Return _row.IsKit
        End Get
        Set(ByVal Value As Boolean)
            _row.IsKit = Value
        End Set
    End Property

    Public Property LastPurchaseDate() As Date
        Get
            Return _row.LastPurchaseDate
        End Get
        Set(ByVal Value As Date)
            _row.LastPurchaseDate = Value
        End Set
    End Property

    Public Property LastPurchaseVendor() As Integer
        Get
            Return _row.LastPurchaseVendor
        End Get
        Set(ByVal Value As Integer)
            _row.LastPurchaseVendor = Value
        End Set
    End Property

    Public Property LongDescription() As String
        Get
            Return _row.LongDescription
        End Get
        Set(ByVal Value As String)
            ' The value goes through the base's TruncateStringForDB, together with the row and the
            ' column name, before it is stored; the other description setters do the same.
            _row.LongDescription = TruncateStringForDB(_row, "LongDescription", Value)
        End Set
    End Property

    Public Property OnSiteAltExportCode() As Integer
        Get
            Return _row.OnSiteAltExportCode
        End Get
        Set(ByVal Value As Integer)
            _row.OnSiteAltExportCode = Value
        End Set
    End Property

    Public Property OnsiteAltExportCodeEnabled() As Boolean
        Get
            Return _row.OnsiteAltExportCodeEnabled
        End Get
        Set(ByVal Value As Boolean)
            _row.OnsiteAltExportCodeEnabled = Value
        End Set
    End Property

    Public Property OrderCode() As Integer
        Get
            Return If(IsDBNull(_row("OrderCode")), 0, _row.OrderCode)
        End Get
        Set(ByVal Value As Integer)
            _row.OrderCode = Value
        End Set
    End Property

    Public Property PhoneticDescription() As String
        Get
            Return _row.PhoneticDescription
        End Get
        Set(ByVal Value As String)
            _row.PhoneticDescription = TruncateStringForDB(_row, "PhoneticDescription", Value)
        End Set
    End Property

    Public Property PiecesSold() As Integer
        Get
            Return _row.PiecesSold
        End Get
        Set(ByVal Value As Integer)
            _row.PiecesSold = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            Return _row.ProductID
        End Get
        Set(ByVal Value As Integer)
            _row.ProductID = Value
        End Set
    End Property

    Public Property SalePrice() As Integer
        Get
            Return If(IsDBNull(_row("SalePrice")), 0, _row.SalePrice)
        End Get
        Set(ByVal Value As Integer)
            _row.SalePrice = Value
        End Set
    End Property

    Public Property SalesUnit() As Integer
        Get
            Return _row.SalesUnit
        End Get
        Set(ByVal Value As Integer)
            _row.SalesUnit = Value
        End Set
    End Property

    Public Property ShortDescription() As String
        Get
            Return If(IsDBNull(_row("ShortDescription")), "", _row.ShortDescription)
        End Get
        Set(ByVal Value As String)
            _row.ShortDescription = TruncateStringForDB(_row, "ShortDescription", Value)
        End Set
    End Property

    Public Property ShortDescriptionSpanish() As String
        Get
            ' Read by column name and cast, with no DBNull check here, unlike ShortDescription, so
            ' the column has to hold a string when it is read.
            Return CType(_row("ShortDescSpanish"), String)
        End Get
        Set(ByVal Value As String)
            _row("ShortDescSpanish") = TruncateStringForDB(_row, "ShortDescSpanish", Value)
        End Set
    End Property

    Public Property TaxRate() As Integer
        Get
            Return If(IsDBNull(_row("TaxRate")), 0, _row.TaxRate)
        End Get
        Set(ByVal Value As Integer)
            _row.TaxRate = Value
        End Set
    End Property

    Public Property TinyDescription() As String
        Get
            Return _row.TinyDescription
        End Get
        Set(ByVal Value As String)
            _row.TinyDescription = TruncateStringForDB(_row, "TinyDescription", Value)
        End Set
    End Property

    Public Property VendorPrice() As Integer
        Get
            Return If(IsDBNull(_row("VendorPrice")), 0, _row.VendorPrice)
        End Get
        Set(ByVal Value As Integer)
            _row.VendorPrice = Value
        End Set
    End Property

    Public Property WarehouseOutOfStock() As Boolean
        Get
            Return _row.WarehouseOutOfStock
        End Get
        Set(ByVal Value As Boolean)
            _row.WarehouseOutOfStock = Value
        End Set
    End Property
#End Region

#Region "Pricing and groups"
    ''' <summary>
    ''' Tax rates are stored scaled: 8250 means 0.0825 (see InventoryDetail.TaxRateMultiplier).
    ''' </summary>
    Public Shared ReadOnly Property TaxRateMultiplier() As Double
        Get
            Return 100000.0
        End Get
    End Property

    Public Property TaxRatePercent() As Double
        Get
            ' Converts the stored integer to a fraction: a TaxRate of 8250 reads as 8250 / 100000
            ' = 0.0825, not 8.25.
            Return TaxRate / TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            ' The setter clamps to 0..1 before scaling, so 1.5 stores 100000 and -0.2 stores 0;
            ' CInt rounds the scaled value to the nearest integer.
            If Value > 1.0 Then Value = 1.0
            If Value < 0.0 Then Value = 0.0
            TaxRate = CInt(Value * TaxRateMultiplier)
        End Set
    End Property

    ''' <summary>
    ''' The site's product group of this product (Nothing when its GroupID names none).
    ''' </summary>
    Public ReadOnly Property Group() As ProductGroup
        Get
            ' Searches the site-wide group list shared through GlobalSettings, so the result
            ' follows whatever that list holds at the moment of the call.
            Return GlobalSettings.SiteProductGroups.Find(ProductGroupList.FindEnum.ByGroupID, GroupID)
        End Get
    End Property

    Public ReadOnly Property GroupOrderPriority() As Integer
        Get
            Dim g As ProductGroup = Group
            ' With no matching group the priority is 0.
            If g Is Nothing Then Return 0
            Return g.PrintPriority
        End Get
    End Property

    ''' <summary>
    ''' Puts the product in the site group with the given group code.
    ''' </summary>
    Public Sub AssignGroupCode(ByVal GroupCode As Object)
        ' Val reads the leading number of the code, so "12" and "12abc" both look up group code
        ' 12, and text with no leading digits looks up 0. On a match only GroupID changes; the
        ' group code itself is not stored on the product.
        Dim g As ProductGroup = GlobalSettings.SiteProductGroups.Find(ProductGroupList.FindEnum.ByGroupCode, CInt(Val(GroupCode)))
        If g Is Nothing Then Throw New ArgumentException("Product group code " & CStr(GroupCode) & " does not exist.")
        GroupID = g.GroupID
    End Sub

    ''' <summary>
    ''' The description spoken to residents: the phonetic one where set, else the short one.
    ''' </summary>
    Public Function GetPhoneticDescription() As String
        ' A description made only of spaces counts as unset, so the short description is used
        ' instead.
        If PhoneticDescription.Trim.Length > 0 Then Return PhoneticDescription
        Return ShortDescription
    End Function

    ''' <summary>
    ''' Reads any column of the product's row by name.
    ''' </summary>
    Public Function GetFieldByName(ByVal FieldName As String) As Object
        ' Returns the raw column value, which can be DBNull.Value; a column name the table lacks
        ' makes the row indexer throw.
        Return _row(FieldName)
    End Function

    ''' <summary>
    ''' The price of this product among the given prices (Nothing when they do not carry it).
    ''' </summary>
    Public Function GetPriceUsing(ByVal Prices As ProductPriceList) As ProductPrice
        ' No list means no price rather than an error.
        If Prices Is Nothing Then Return Nothing
        Return Prices.Find(ProductPriceList.FindEnum.ByProductID, ProductID)
    End Function
#End Region

#Region "Inventory"
    ' Inventory is kept in the ledger, per product and inventory location: units on hand (99100),
    ' on order (99101), backordered (99200), the value (1900, in cents) and the booking unit cost
    ' (99900, in currency units).
    Private _Accounts As AccountList

    ''' <summary>
    ''' Loads the product's inventory accounts at the location (0: at every location); the quantity
    ''' functions use them when they are given no accounts.
    ''' </summary>
    Public Function LoadAccounts(ByVal InventoryEntityID As Integer) As AccountList
        ' Each call replaces the cached accounts. InventoryBalance falls back on this cache when
        ' it is given none, so after LoadAccounts(5) later calls without accounts see only entity
        ' 5's accounts until this is called again.
        _Accounts = New AccountList
        _Accounts.DBFindInventoryAccounts(True, ProductID, InventoryEntityID)
        Return _Accounts
    End Function

    ''' <summary>
    ''' The balance of one of the product's inventory accounts at the location (or summed over a
    ''' list of locations) as it stood at AsOf.
    ''' </summary>
    Private Function InventoryBalance(ByVal Accounts As AccountList, ByVal Type As AccountList.AccountType, ByVal Location As Object, ByVal AsOf As Date, ByVal Precise As Boolean) As Decimal
        ' Location may be Nothing (balance 0), one FinancialEntity, or any enumerable of them; for
        ' a list the function calls itself once per element and sums the results, so each element
        ' must be a FinancialEntity or the loop's cast throws.
        If Location Is Nothing Then Return 0
        If TypeOf Location Is IEnumerable Then
            Dim total As Decimal = 0
            For Each l As FinancialEntity In CType(Location, IEnumerable)
                total += InventoryBalance(Accounts, Type, l, AsOf, Precise)
            Next
            Return total
        End If
        ' With no accounts given, the cache is used; the first such call loads the accounts at
        ' every location.
        If Accounts Is Nothing Then
            If _Accounts Is Nothing Then LoadAccounts(0)
            Accounts = _Accounts
        End If
        Dim a As Account = Accounts.Find(Type, CType(Location, FinancialEntity), Nothing, ProductID, 0, False)
        ' A product with no account of this type at the location has a balance of 0.
        If a Is Nothing Then Return 0
        ' Precise picks BalancePrecise, which only the average cost asks for; every other caller
        ' takes Balance.
        Dim balance As Decimal = If(Precise, a.BalancePrecise, a.Balance)
        ' The account holds its current balance, so a past date is reached by subtracting the net
        ' change since AsOf: 40 on hand now, with 15 received and 5 issued since then, gives 40 -
        ' 10 = 30 at AsOf. A date of now or later skips the change lookup and returns the current
        ' balance.
        If AsOf < Now Then
            Dim changes As New clDatabase.AccountChanges With {.SinceDate = AsOf}
            ' The changes are read per account from GlobalSettings.Database, so every past-dated
            ' call reads change history for each account it touches.
            changes.LoadChangesByAccountID(GlobalSettings.Database, False, CInt(a.AccountID))
            balance -= If(Precise, changes.GetBalanceChangeByIDPrecise(CInt(a.AccountID), a.IsDebitBalance), changes.GetBalanceChangeByID(CInt(a.AccountID), a.IsDebitBalance))
        End If
        Return balance
    End Function

    ''' <summary>
    ''' Units on hand at the location at the date; for a kit, the kits its parts make.
    ''' </summary>
    Public Function GetQtyOnHand(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        ' A kit has no stock of its own here: its on-hand count is the number of kits its parts
        ' make, and the other arguments pass through unchanged.
        If IsKit Then Return GetMaxPossibleKits(Accounts, Location, AsOf, IgnoreNegative)
        ' CInt rounds the decimal balance to the nearest integer before the negative check.
        Dim q As Integer = CInt(InventoryBalance(Accounts, AccountList.AccountType.INVENTORY_QTY_ONHAND, Location, AsOf, False))
        If IgnoreNegative AndAlso q < 0 Then q = 0
        Return q
    End Function

    Public Function GetQtyOnOrder(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        Dim q As Integer = CInt(InventoryBalance(Accounts, AccountList.AccountType.INVENTORY_QTY_ONORDER, Location, AsOf, False))
        If IgnoreNegative AndAlso q < 0 Then q = 0
        Return q
    End Function

    Public Function GetQtyBackordered(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        Dim q As Integer = CInt(InventoryBalance(Accounts, AccountList.AccountType.INVENTORY_QTY_BACKORDER, Location, AsOf, False))
        If IgnoreNegative AndAlso q < 0 Then q = 0
        Return q
    End Function

    ''' <summary>
    ''' The value of the units on hand, in cents.
    ''' </summary>
    Public Function GetInventoryValue(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        Dim v As Integer = CInt(InventoryBalance(Accounts, AccountList.AccountType.ASSET_INVENTORY, Location, AsOf, False))
        If IgnoreNegative AndAlso v < 0 Then v = 0
        Return v
    End Function

    ''' <summary>
    ''' The average cost of a unit, in cents.
    ''' </summary>
    Public Function GetAverageCost(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Decimal
        ' The precise balance is in currency units, so multiplying by 100 gives cents and keeps
        ' the fractions: 1.2345 becomes 123.45.
        Dim c As Decimal = InventoryBalance(Accounts, AccountList.AccountType.INVENTORY_AVERAGE_COST, Location, AsOf, True) * 100
        If IgnoreNegative AndAlso c < 0 Then c = 0
        Return c
    End Function

    ''' <summary>
    ''' Units residents have ordered that are not posted yet.
    ''' </summary>
    Public Function GetQtyCommitted() As Integer
        ' Counts the unposted preorders for this product across all locations and dates; ISNULL
        ' makes the sum 0 when there are none, and the ID goes in as a SQL parameter.
        Return CInt(Val(Globals.GlobalSettings.Database.SQLScalar("SELECT ISNULL(SUM(Quantity), 0) FROM Preorders WHERE IsPosted = 0 AND ProductID = @ProductID", {New SqlClient.SqlParameter("@ProductID", ProductID)})))
    End Function

    ''' <summary>
    ''' Units of this product that the unposted orders of kits made of it take.
    ''' </summary>
    Public Function GetKitCommitted(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        ' Each kit that lists this product as a part adds its own committed units times the part
        ' quantity: 4 unposted kits that each take 3 of this product commit 12. Kits missing from
        ' the site product list add nothing.
        Dim committed As Integer = 0
        Dim kits As New KitProductsList
        kits.DBFind(KitProductsList.DBFindEnum.ByPartProductID, ProductID)
        For Each k As KitProducts In kits
            Dim kit As Product = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, k.KitProductID)
            If kit IsNot Nothing Then committed += kit.GetQtyCommitted * k.Qty
        Next
        Return committed
    End Function

    ''' <summary>
    ''' Units on hand less those residents have ordered and not received.
    ''' </summary>
    Public Function GetQtyAvailable(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        ' On hand less direct and kit commitments: 20 on hand, 5 ordered directly and 12 through
        ' kits leaves 3. With IgnoreNegative the on-hand count is clamped before the subtraction
        ' and the result is clamped after it.
        Dim q As Integer = GetQtyOnHand(Accounts, Location, AsOf, IgnoreNegative) - GetQtyCommitted() - GetKitCommitted(Accounts, Location, AsOf, IgnoreNegative)
        If IgnoreNegative AndAlso q < 0 Then q = 0
        Return q
    End Function

    ''' <summary>
    ''' What a preorder line may still take: the units available, plus what this line held when it
    ''' was read (it is counted among the committed units), less what the other unsaved lines of its
    ''' list take of the same product.
    ''' </summary>
    Public Function GetPreorderQtyAvailable(ByVal Line As Preorder, ByVal Location As Object, ByVal AsOf As Date, ByVal IgnoreNegative As Boolean, ByVal Lines As PreorderList) As Integer
        ' Negatives are kept here so the corrections below work on the true figure, and the clamp
        ' comes only at the end. No accounts are passed, so the product's cached accounts are
        ' used.
        Dim avail As Integer = GetQtyAvailable(Nothing, Location, AsOf, False)
        ' A line loaded from the database has an original version, and its saved quantity is added
        ' back: 3 available and an original quantity of 2 give 5.
        If Line IsNot Nothing AndAlso Line.DataRow.HasVersion(DataRowVersion.Original) Then avail += CInt(Line.DataRow("Quantity", DataRowVersion.Original))
        If Lines IsNot Nothing Then
            For Each p As Preorder In Lines
                ' Only new lines are subtracted, because saved ones are already in the committed
                ' count. The line itself is skipped by LineID; with no line given, every new line
                ' of the product counts.
                If p.ProductID = ProductID AndAlso p.IsNew AndAlso (Line Is Nothing OrElse p.LineID <> Line.LineID) Then avail -= p.Quantity
            Next
        End If
        If IgnoreNegative AndAlso avail < 0 Then avail = 0
        Return avail
    End Function

    ''' <summary>
    ''' How many whole kits the parts on hand make.
    ''' </summary>
    Public Function GetMaxPossibleKits(ByVal Accounts As AccountList, ByVal Location As Object, ByVal AsOf As Date, Optional ByVal IgnoreNegative As Boolean = False) As Integer
        Dim parts As New KitProductsList
        parts.DBFind(KitProductsList.DBFindEnum.ByKitID, ProductID)
        ' Integer.MaxValue means no limit yet; each part lowers it to the number of kits its stock
        ' makes.
        Dim kits As Integer = Integer.MaxValue
        For Each part As KitProducts In parts
            ' Part lines with a zero or negative quantity neither limit the kit nor cause a
            ' division by zero.
            If part.Qty <= 0 Then Continue For
            Dim p As Product = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, part.PartProductID)
            ' A part missing from the site product list makes the kit count 0.
            If p Is Nothing Then Return 0
            ' Integer division drops partial kits: a part needing 2 with 9 on hand allows 4, and a
            ' second part needing 1 with 3 on hand lowers the result to 3. Each part is a new
            ' Product from the site list, so it loads its own accounts at every location rather
            ' than using Accounts; a part that is itself a kit recurses.
            kits = Math.Min(kits, p.GetQtyOnHand(Nothing, Location, AsOf, IgnoreNegative) \ part.Qty)
        Next
        ' A kit with no counted part lines yields 0, not Integer.MaxValue.
        If kits = Integer.MaxValue Then Return 0
        If IgnoreNegative AndAlso kits < 0 Then kits = 0
        Return kits
    End Function
#End Region

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Saving goes through the Products data adapter of the global database, with the rows
        ' chosen by the base class.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Products.DataAdapter, rows)
    End Sub

End Class
