' Keeps preorder lines in a typed dataset table and loads them through the shared database object.
' On that object, AddSelectParameter queues conditions and DBSelectQuery consumes them, so each
' find must queue all its parameters right before its query and run any lookup finds first. DBFind
' selects by resident, sale entity, machine or posting state. SetDBFilterSettings followed by the
' DBFindUnposted finds narrows the lines to one posting. The totals price the open lines at their
' customer site's prices. AddPreorder finds or starts a resident's open line and runs the quantity
' through Preorder.SetQuantity. The indexer and enumerators build a new Preorder from a table row
' on every access.
Imports clDatabase

Public Class PreorderList
    Inherits TableCollectionBase(Of Preorder)

    Protected _ds As dsPreorders
    Protected _table As dsPreorders.PreordersDataTable

    Public Sub New()
        _ds = New dsPreorders
        _table = _ds.Preorders
        ' Only the columns of the dataset's first table are scanned, and Exit For stops at the
        ' first auto-increment column, so at most one key column gets the negative seed.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                ' New rows get negative keys so they cannot collide with the keys loaded from the database.
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base collection is given the same dataset and table, so its filter, Count and rows
        ' act on what this class loads.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    Public Function NewPreorder() As Preorder
        Return New Preorder(_ds, Me)
    End Function

#Region "Database"
    ''' <summary>
    ''' Values 1 to 11 are fixed; dbfPreordersBySite and dbfUnassigned follow on implicitly as 12
    ''' and 13.
    ''' </summary>
    Public Enum DBFindEnum
        AllUnposted = 1
        EntityUnposted = 2
        EntityUnpostedIncludingWebCommissary = 3
        EntityUnpostedSortedByOrderPriorityIncludingWebCommissary = 4
        EntityUnpostedVendingMachine = 5
        UnpostedWebCommissary = 6
        UnpostedWebCommissaryForPosting = 7
        UnpostedBySaleEntityAndResidentList = 8
        PostedVendOrderByResidentVendMachineAndProduct = 9
        AllUnpostedContainingProductPrice = 10
        AllPostedPreordersBeforeThisDate = 11
        dbfPreordersBySite
        dbfUnassigned
    End Enum

    ''' <summary>
    ''' Maps to 0 and 1 so the option can be stored or compared as a number.
    ''' </summary>
    Public Enum CollectSplitOption
        [False] = 0
        [True] = 1
    End Enum

    ''' <summary>
    ''' Leave the orders placed at vending machines out of the finds (on by default).
    ''' </summary>
    Public Property IgnoreVendOrders As Boolean = True

    Private _RestrictionCheck As RestrictionCheck

    ''' <summary>
    ''' The check the lines of this list run their quantities through.
    ''' </summary>
    Public Property RestrictionCheck As RestrictionCheck
        Get
            ' Created on first read, and Preorders is pointed at this list on every read, so a
            ' check assigned from elsewhere is rebound to this list before use.
            If _RestrictionCheck Is Nothing Then _RestrictionCheck = New RestrictionCheck
            _RestrictionCheck.Preorders = Me
            Return _RestrictionCheck
        End Get
        Set(ByVal value As RestrictionCheck)
            _RestrictionCheck = value
        End Set
    End Property

    ''' <summary>
    ''' Shortcut that always clears the loaded rows before the find.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Return DBFind(True, Type, Value)
    End Function

    ''' <summary>
    ''' Loads preorders. Entity finds take the ordering resident's ID; the web commissary ones the
    ''' sale entity and the indigent sale entity (and the posting); UnpostedBySaleEntityAndResidentList
    ''' the sale entity and an ID list "(-1,5)"; PostedVendOrderByResidentVendMachineAndProduct the
    ''' resident, the machine and the product.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, Optional ByVal Value2 As Object = Nothing, Optional ByVal Value3 As Object = Nothing) As Object
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = .TableAdapters.Preorders.DataAdapter
            ' With ClearRecords False the current rows stay, and ClearRecords is also passed to
            ' DBSelectQuery.
            If ClearRecords Then Clear()
            _iCurrentRow = 0
            ' Every find is limited to unposted lines except the two that look up posted ones,
            ' which set this to False.
            Dim unposted As Boolean = True
            Select Case Type
                ' Adds no condition of its own; only the IsPosted and vending conditions below
                ' apply.
                Case DBFindEnum.AllUnposted
                Case DBFindEnum.EntityUnposted
                    .AddSelectParameter("OrderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Web orders are left out here and kept by the IncludingWebCommissary finds.
                    .AddSelectParameter("IsWebOrder", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.EntityUnpostedIncludingWebCommissary
                    .AddSelectParameter("OrderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.EntityUnpostedSortedByOrderPriorityIncludingWebCommissary
                    .AddSelectParameter("OrderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' NoTest adds no condition; it only orders the rows by DateCreated, oldest
                    ' first.
                    .AddSelectParameter("DateCreated", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                Case DBFindEnum.EntityUnpostedVendingMachine
                    .AddSelectParameter("OrderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("VendingMachineID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.UnpostedWebCommissary, DBFindEnum.UnpostedWebCommissaryForPosting
                    .AddSelectParameter("IsWebOrder", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Builds the IN list from two IDs, e.g. Value 12 and Value2 15 give "(12,15)";
                    ' CInt throws if either value cannot be converted.
                    .AddSelectParameter("SaleEntityID", "(" & CInt(Value) & "," & CInt(Value2) & ")", SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    If Type = DBFindEnum.UnpostedWebCommissaryForPosting Then .AddSelectParameter("PostingID", Value3, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.UnpostedBySaleEntityAndResidentList
                    .AddSelectParameter("SaleEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Value2 must already be an IN list string such as "(-1,5)".
                    .AddSelectParameter("OrderEntityID", Value2, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.PostedVendOrderByResidentVendMachineAndProduct
                    unposted = False
                    .AddSelectParameter("IsPosted", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("OrderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("VendingMachineID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("ProductID", Value3, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.AllUnpostedContainingProductPrice
                    Dim prices As New ProductPriceList
                    ' The price lookup runs before this case queues any parameter, so its own
                    ' query cannot pick one up; an unknown price ID gives -1 as the product ID.
                    prices.DBFind(ProductPriceList.DBFindEnum.ByID, Value)
                    Dim productID As Integer = If(prices.Count > 0, prices.Item(0).ProductID, -1)
                    .AddSelectParameter("ProductID", productID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.AllPostedPreordersBeforeThisDate
                    unposted = False
                    .AddSelectParameter("IsPosted", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("DateUpdated", Value, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.dbfPreordersBySite
                    ' Unposted preorders of the customer site in Value.
                    .AddSelectParameter("CustomerSiteID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case DBFindEnum.dbfUnassigned
                    ' Unposted preorders not assigned to any customer site.
                    .AddSelectParameter("CustomerSiteID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            End Select
            If unposted Then .AddSelectParameter("IsPosted", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            ' The two machine finds are exempt because they filter on a machine ID themselves,
            ' which a VendingMachineID = 0 condition would contradict.
            If IgnoreVendOrders AndAlso Type <> DBFindEnum.EntityUnpostedVendingMachine AndAlso Type <> DBFindEnum.PostedVendOrderByResidentVendMachineAndProduct Then
                .AddSelectParameter("VendingMachineID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            End If
            .DBSelectQuery(ClearRecords, _ds, adapter)
        End With
        ' Always returns Nothing; results are read from the list itself.
        Return Nothing
    End Function

    ''' <summary>
    ''' These settings are read only by AddFilterParameters and stay in force for every later
    ''' DBFindUnposted call, because nothing shown resets them.
    ''' </summary>
    Private _FilterSet As Boolean = False
    Private _FilterIsOnsite As Boolean
    Private _FilterIsCollect As Boolean
    Private _FilterIsVendPost As Boolean
    Private _FilterInventoryID As Integer
    Private _FilterPriceListID As Integer
    Private _FilterOnsiteCommissaryFundID As Integer

    ''' <summary>
    ''' Narrows the DBFindUnposted finds to the orders of one posting: onsite or warehouse items
    ''' (by the inventory's products), collect orders or not, vending orders or not, products on
    ''' the price list. Indigent orders are told apart by the posting itself.
    ''' </summary>
    Public Sub SetDBFilterSettings(ByVal IsOnsite As Boolean, ByVal IsCollect As Boolean, ByVal IsIndigent As Boolean, ByVal InventoryID As Integer, ByVal PriceListID As Integer, ByVal IsVendPost As Boolean, ByVal OnsiteCommissaryFundID As Integer)
        ' IsIndigent is not stored, so it has no effect on the finds.
        _FilterSet = True
        _FilterIsOnsite = IsOnsite
        _FilterIsCollect = IsCollect
        _FilterIsVendPost = IsVendPost
        _FilterInventoryID = InventoryID
        _FilterPriceListID = PriceListID
        _FilterOnsiteCommissaryFundID = OnsiteCommissaryFundID
    End Sub

    Private Sub AddFilterParameters(ByVal SaleEntityID As Integer, ByVal CustomerSiteID As Integer)
        ' The inventory's and the price list's products are found before this find's parameters
        ' go onto the shared database (a find run between would take them).
        Dim inv As New InventoryProductList, prices As New ProductPriceList
        ' All lookups finish before the With block queues this find's parameters. The inventory
        ' and price list finds run only when their IDs are positive, and the allowance accounts
        ' are loaded only for a collect posting.
        If _FilterSet AndAlso _FilterInventoryID > 0 Then inv.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _FilterInventoryID)
        If _FilterSet AndAlso _FilterPriceListID > 0 Then prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _FilterPriceListID)
        Dim allowances As New AccountList
        If _FilterSet AndAlso _FilterIsCollect Then allowances.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.COLLECT_RESIDENT_ALLOWANCE)
        With Globals.GlobalSettings.Database
            ' Applied with or without filter settings: unposted lines of this sale entity and
            ' customer site.
            .AddSelectParameter("IsPosted", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            .AddSelectParameter("SaleEntityID", SaleEntityID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            .AddSelectParameter("CustomerSiteID", CustomerSiteID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            If Not _FilterSet Then
                ' With no filter settings, IgnoreVendOrders alone decides whether machine orders
                ' are dropped. Once settings exist, _FilterIsVendPost decides instead.
                If IgnoreVendOrders Then .AddSelectParameter("VendingMachineID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Return
            End If
            ' A collect posting takes the orders families fund: their web orders, and the orders of
            ' the residents a collect allowance is held for.
            If _FilterIsCollect Then
                ' Opens select group 1 with an OR operation; the two parameters given group 1
                ' below go into it.
                .AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' The residents holding a collect allowance account with a positive balance. For
                ' example, accounts for entities 7 (balance 500) and 9 (balance 0) give "(-1,7)".
                .AddSelectParameter("OrderEntityID", "(-1" & String.Concat(allowances.Cast(Of Account).Where(Function(a) a.Balance > 0).Select(Function(a) "," & a.EntityID)) & ")", SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 1)
            End If
            ' For collect, RemoteEntityID > 0 joins the OrderEntityID list in group 1. Otherwise
            ' RemoteEntityID must be 0, in the main group.
            .AddSelectParameter("RemoteEntityID", 0, If(_FilterIsCollect, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.ParamTestEnum.Equal), SearchParameter.OrderCriteriaEnum.None, False, If(_FilterIsCollect, 1, 0))
            ' A vending posting takes only lines with a machine; any other posting takes only
            ' lines without one.
            .AddSelectParameter("VendingMachineID", 0, If(_FilterIsVendPost, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.ParamTestEnum.Equal), SearchParameter.OrderCriteriaEnum.None, False, 0)
            If _FilterInventoryID > 0 Then
                Dim sb As New System.Text.StringBuilder("(-1")
                For Each ip As InventoryProduct In inv
                    If ip.IsOnsiteItem Then sb.Append(",").Append(ip.ProductID)
                Next
                ' The list holds the inventory's onsite products, e.g. "(-1,4,8)". An onsite
                ' posting keeps those products and a warehouse posting keeps all the others; with
                ' no onsite items the list is just "(-1)".
                .AddSelectParameter("ProductID", sb.Append(")").ToString, If(_FilterIsOnsite, SearchParameter.ParamTestEnum.InList, SearchParameter.ParamTestEnum.NotInList), SearchParameter.OrderCriteriaEnum.None, False, 0)
            End If
            If _FilterPriceListID > 0 Then
                ' A second ProductID condition restricts the lines to products on the price list.
                .AddSelectParameter("ProductID", prices.BuildIDList(ProductPriceList.IDListTypeEnum.ProductID), SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The unposted orders sold by the sale entity for the customer site.
    ''' </summary>
    Public Function DBFindUnpostedPreorders(ByVal SaleEntityID As Integer, ByVal CustomerSiteID As Integer) As Object
        ' Always starts from an empty list, unlike DBFind with ClearRecords False.
        Clear()
        _iCurrentRow = 0
        AddFilterParameters(SaleEntityID, CustomerSiteID)
        Globals.GlobalSettings.Database.DBSelectQuery(True, _ds, Globals.GlobalSettings.Database.TableAdapters.Preorders.DataAdapter)
        Return Nothing
    End Function

    ''' <summary>
    ''' As DBFindUnpostedPreorders, of active residents only.
    ''' </summary>
    Public Function DBFindUnpostedPreordersActiveOnly(ByVal SaleEntityID As Integer, ByVal CustomerSiteID As Integer) As Object
        DBFindUnpostedPreorders(SaleEntityID, CustomerSiteID)
        Dim residents As New FinancialEntityList
        ' The IN list of the residents on the loaded lines, e.g. "(-1,5,9)".
        residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, BuildIDList(BuildListEnum.OrderEntityID), Nothing, Nothing)
        Dim inactive As New List(Of DataRow)
        For Each row As dsPreorders.PreordersRow In _table.Rows
            Dim fe As FinancialEntity = residents.Find(row.OrderEntityID)
            ' A resident who is not found counts as inactive and his lines are dropped too.
            If fe Is Nothing OrElse Not fe.IsActive Then inactive.Add(row)
        Next
        ' Rows are removed in a second pass, because removing them while enumerating the table's
        ' Rows would end that enumeration with an exception; Rows.Remove takes them out of the
        ' table rather than marking them deleted.
        For Each row As DataRow In inactive
            _table.Rows.Remove(row)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' As DBFindUnpostedPreorders, of the residents assigned to the post-only restriction.
    ''' </summary>
    Public Function DBFindUnpostedPreordersPostOnly(ByVal SaleEntityID As Integer, ByVal CustomerSiteID As Integer, ByVal RestrictionID As Integer) As Object
        Dim assigned As New RestrictionAssignmentList
        ' The assignment find runs before Clear and the filter parameters, so it cannot take them.
        assigned.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, RestrictionID)
        Clear()
        _iCurrentRow = 0
        AddFilterParameters(SaleEntityID, CustomerSiteID)
        ' Queued after the filter parameters and before the query, so this condition joins that
        ' find.
        Globals.GlobalSettings.Database.AddSelectParameter("OrderEntityID", assigned.BuildEntityIDList, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
        Globals.GlobalSettings.Database.DBSelectQuery(True, _ds, Globals.GlobalSettings.Database.TableAdapters.Preorders.DataAdapter)
        Return Nothing
    End Function

    ''' <summary>
    ''' As DBFindUnpostedPreorders, of the residents in no post-only restriction.
    ''' </summary>
    Public Function DBFindUnpostedPreordersNoPostOnly(ByVal SaleEntityID As Integer, ByVal CustomerSiteID As Integer) As Object
        Dim postOnly As New RestrictionList
        ' The post-only restrictions and their active assignments are both loaded before any
        ' parameter of this find is queued.
        postOnly.dbfind(RestrictionList.DBFindEnum.AllPostOnlyItemsWithin, 0)
        Dim assigned As New RestrictionAssignmentList
        assigned.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDListActive, postOnly.BuildRestrictionIDList)
        Clear()
        _iCurrentRow = 0
        AddFilterParameters(SaleEntityID, CustomerSiteID)
        ' NotInList keeps the residents who are absent from every post-only assignment.
        Globals.GlobalSettings.Database.AddSelectParameter("OrderEntityID", assigned.BuildEntityIDList, SearchParameter.ParamTestEnum.NotInList, SearchParameter.OrderCriteriaEnum.None, False, 0)
        Globals.GlobalSettings.Database.DBSelectQuery(True, _ds, Globals.GlobalSettings.Database.TableAdapters.Preorders.DataAdapter)
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' The resident's unposted line of the product, or Nothing.
    ''' </summary>
    Public Function Find(ByVal OrderEntityID As Integer, ByVal ProductID As Long) As Preorder
        ' Returns the first open match. Unlike AddPreorder's lookup it ignores VendingMachineID,
        ' so a machine line and a counter line of the same product are not told apart.
        For Each row As dsPreorders.PreordersRow In _table.Select("OrderEntityID = " & OrderEntityID & " AND ProductID = " & ProductID & " AND IsPosted = False")
            Return New Preorder(row, Me)
        Next
        Return Nothing
    End Function

    Public Enum BuildListEnum
        OrderEntityID = 1
        ProductID = 2
    End Enum

    ''' <summary>
    ''' The distinct IDs of the lines as an IN list: "(-1,5,9)"; "(-1)" when empty.
    ''' </summary>
    Public Function BuildIDList(ByVal Type As BuildListEnum) As String
        ' Walks the list's own enumerator, so an active filter limits the IDs. Each ID appears
        ' once, in order of first appearance.
        Dim ids As New List(Of Integer)
        For Each p As Preorder In Me
            Dim id As Integer = If(Type = BuildListEnum.ProductID, p.ProductID, p.OrderEntityID)
            If Not ids.Contains(id) Then ids.Add(id)
        Next
        Return "(-1" & String.Concat(ids.Select(Function(i) "," & i)) & ")"
    End Function

#Region "Totals"
    Private Function PriceOf(ByVal Line As Preorder, ByVal CurrentPrice As ProductPrice) As ProductPrice
        ' The caller's price is reused only when it is for this line's product; otherwise the
        ' line's customer site price list is searched, which may give Nothing.
        If CurrentPrice IsNot Nothing AndAlso CurrentPrice.ProductID = Line.ProductID Then Return CurrentPrice
        Return Globals.GlobalSettings.GetCustomerPrices(Line.CustomerSiteID).Find(ProductPriceList.FindEnum.ByProductID, Line.ProductID)
    End Function

    Private Shared Function CostTypeOf(ByVal Line As Preorder) As ProductPrice.CostTypeEnum
        ' Web is tested first, so a web order with a machine ID is still priced as Web.
        If Line.IsWebOrder Then Return ProductPrice.CostTypeEnum.Web
        If Line.VendingMachineID > 0 Then Return ProductPrice.CostTypeEnum.Vending
        Return ProductPrice.CostTypeEnum.Resident
    End Function

    ''' <summary>
    ''' Totals the open lines that match SelectCriteria (and the product group, when given) at their
    ''' customer site's prices. Indigent items of an indigent resident cost him nothing.
    ''' Returns the total.
    ''' </summary>
    Public Function GetTotals(Optional ByVal SelectCriteria As String = "", Optional ByVal FilterGroupID As Long = 0, Optional ByRef SubTotal As Long = 0, Optional ByRef Taxes As Long = 0, Optional ByRef Total As Long = 0, Optional ByRef ItemCount As Long = 0, Optional ByVal ZeroCounts As Boolean = True, Optional ByVal IsIndigent As Boolean = False, Optional ByVal IndigentIndicator As Integer = 0, Optional ByVal CustomerSiteID As Integer = 0, Optional ByVal VendingMachineID As Integer = 0, Optional ByVal CurrentPrice As ProductPrice = Nothing) As Long
        ' ZeroCounts False lets a caller add several calls' totals into the same ByRef variables.
        If ZeroCounts Then
            SubTotal = 0
            Taxes = 0
            Total = 0
            ItemCount = 0
        End If
        ' A Nothing criteria becomes "", which selects every row.
        For Each row As dsPreorders.PreordersRow In _table.Select(If(SelectCriteria, ""))
            Dim line As New Preorder(row, Me)
            ' Posted lines and lines with zero or negative quantity count toward nothing.
            If line.IsPosted OrElse line.Quantity <= 0 Then Continue For
            If FilterGroupID > 0 Then
                Dim p As Product = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, line.ProductID)
                ' With a group filter, a line whose product is missing from the site's products is
                ' skipped too.
                If p Is Nothing OrElse p.GroupID <> FilterGroupID Then Continue For
            End If
            ' Units are counted before the price check, so lines with no price and free indigent
            ' items still add to ItemCount.
            ItemCount += line.Quantity
            Dim price As ProductPrice = PriceOf(line, CurrentPrice)
            If price Is Nothing OrElse (IsIndigent AndAlso price.IsIndigent) Then Continue For
            Dim net As Long = price.Cost(line.Quantity, False, CostTypeOf(line))
            Dim gross As Long = price.Cost(line.Quantity, True, CostTypeOf(line))
            SubTotal += net
            ' Tax is the gross less the net: e.g. net 250 and gross 270 add 20 to Taxes.
            Taxes += gross - net
            Total += gross
        Next
        Return Total
    End Function

    ''' <summary>
    ''' The number of units on the open lines that match SelectCriteria.
    ''' </summary>
    Public Function GetItemCount(ByVal SelectCriteria As String, ByRef ItemCount As Long, Optional ByVal ZeroCounts As Boolean = True) As Long
        Dim subTotal As Long, taxes As Long, total As Long
        ' The money totals are computed and thrown away; only ItemCount is returned.
        GetTotals(SelectCriteria, 0, subTotal, taxes, total, ItemCount, ZeroCounts)
        Return ItemCount
    End Function

    ''' <summary>
    ''' Totals the open lines apart: those whose product or group the restriction limits, and the rest.
    ''' </summary>
    Public Function GetLimitedTotals(ByVal SelectCriteria As String, ByVal SkipID As Integer, ByRef Restriction As Restriction, ByRef Limits As RestrictionLimitList, ByRef UnlimitedSubTotal As Long, ByRef UnlimitedTaxes As Long, ByRef UnlimitedTotal As Long, ByRef UnlimitedItemCount As Long, ByRef LimitedSubTotal As Long, ByRef LimitedTaxes As Long, ByRef LimitedTotal As Long, Optional ByRef LimitedItemCount As Long = 0) As Long
        ' Unlike GetTotals, these are always zeroed first.
        UnlimitedSubTotal = 0 : UnlimitedTaxes = 0 : UnlimitedTotal = 0 : UnlimitedItemCount = 0
        LimitedSubTotal = 0 : LimitedTaxes = 0 : LimitedTotal = 0 : LimitedItemCount = 0
        For Each row As dsPreorders.PreordersRow In _table.Select(If(SelectCriteria, ""))
            Dim line As New Preorder(row, Me)
            ' SkipID leaves out one line, e.g. the line whose quantity is being changed.
            If line.LineID = SkipID OrElse line.IsPosted OrElse line.Quantity <= 0 Then Continue For
            Dim p As Product = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, line.ProductID)
            Dim limited As Boolean = False
            If Limits IsNot Nothing AndAlso Restriction IsNot Nothing AndAlso p IsNot Nothing Then
                ' A line is limited when the restriction has a limit on its product or on its
                ' product's group. Without a restriction, a limit list or a known product, every
                ' line counts as unlimited.
                limited = Limits.FindProduct(Restriction.RestrictionID, p.ProductID) IsNot Nothing OrElse Limits.FindGroup(Restriction.RestrictionID, p.GroupID) IsNot Nothing
            End If
            ' Always the customer site's price, since no current price is passed.
            Dim price As ProductPrice = PriceOf(line, Nothing)
            Dim net As Long = 0, gross As Long = 0
            ' A line without a price adds nothing to the money totals, but its units are still
            ' counted below.
            If price IsNot Nothing Then
                net = price.Cost(line.Quantity, False, CostTypeOf(line))
                gross = price.Cost(line.Quantity, True, CostTypeOf(line))
            End If
            If limited Then
                LimitedSubTotal += net : LimitedTaxes += gross - net : LimitedTotal += gross : LimitedItemCount += line.Quantity
            Else
                UnlimitedSubTotal += net : UnlimitedTaxes += gross - net : UnlimitedTotal += gross : UnlimitedItemCount += line.Quantity
            End If
        Next
        Return LimitedTotal
    End Function
#End Region

    ''' <summary>
    ''' AddPreorder with the restrictions checked.
    ''' </summary>
    Public Function AddPreorder(ByVal Product As Product, ByVal Resident As FinancialEntity, ByVal SaleEntity As FinancialEntity, ByVal ProductCode As Object, ByVal Quantity As Integer, ByRef PreorderID As Long, ByVal AddToExisting As Boolean, ByVal ResidentPrices As ProductPriceList, ByVal CustomerSite As FinancialEntity, ByVal InventoryProducts As InventoryProductList) As SetQuantityResponse
        ' Always checks restrictions and discards the quantity set.
        Dim quantitySet As Integer = 0
        Return AddPreorder(Product, Resident, SaleEntity, ProductCode, Quantity, PreorderID, quantitySet, AddToExisting, ResidentPrices, CustomerSite, True, InventoryProducts)
    End Function

    ''' <summary>
    ''' Orders the product for the resident: adds to (or, unless AddToExisting, replaces) his open
    ''' line of it and runs the quantity through Preorder.SetQuantity, which checks stock, balance
    ''' and (when CheckRestrictions) the restrictions. PreorderID and QuantitySet return the line and
    ''' the quantity it holds. The one caller passing CollectSplit passes False: the line is not
    ''' split into a collect part.
    ''' </summary>
    Public Function AddPreorder(ByVal Product As Product, ByVal Resident As FinancialEntity, ByVal SaleEntity As FinancialEntity, ByVal ProductCode As Object, ByVal Quantity As Integer, ByRef PreorderID As Long, ByRef QuantitySet As Integer, ByVal AddToExisting As Boolean, ByVal ResidentPrices As ProductPriceList, ByVal CustomerSite As FinancialEntity, ByVal CheckRestrictions As Boolean, ByVal InventoryProducts As InventoryProductList, Optional ByVal CollectSplit As CollectSplitOption = CollectSplitOption.False, Optional ByVal VendingMachineID As Integer = 0) As SetQuantityResponse
        Dim response As New SetQuantityResponse
        If Product Is Nothing OrElse Resident Is Nothing Then
            response.Type = SetQuantityResponse.SetQuantityResponseType.BadItem
            response.ErrorMessage = "Unknown product " & CStr(ProductCode)
            Return response
        End If
        Dim price As ProductPrice = Nothing
        ' Missing price or inventory lists leave these Nothing, and the product is then reported
        ' as not sold here.
        If ResidentPrices IsNot Nothing Then price = ResidentPrices.Find(ProductPriceList.FindEnum.ByProductID, Product.ProductID)
        Dim invProduct As InventoryProduct = Nothing
        If InventoryProducts IsNot Nothing Then invProduct = InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID)
        If price Is Nothing OrElse Not price.IsActive OrElse invProduct Is Nothing Then
            response.Type = SetQuantityResponse.SetQuantityResponseType.BadItem
            response.ErrorMessage = "Product " & CStr(ProductCode) & " is not sold here."
            Return response
        End If

        Dim line As Preorder = Nothing
        ' VendingMachineID is matched as well, so a machine order and a counter order of the same
        ' product stay on separate lines.
        For Each row As dsPreorders.PreordersRow In _table.Select("OrderEntityID = " & Resident.EntityID & " AND ProductID = " & Product.ProductID & " AND IsPosted = False AND VendingMachineID = " & VendingMachineID)
            line = New Preorder(row, Me)
            Exit For
        Next
        If line Is Nothing Then
            line = NewPreorder()
            line.OrderEntityID = Resident.EntityID
            ' A missing sale entity or customer site is stored as 0.
            line.SaleEntityID = If(SaleEntity Is Nothing, 0, SaleEntity.EntityID)
            line.ProductID = Product.ProductID
            line.CustomerSiteID = If(CustomerSite Is Nothing, 0, CustomerSite.EntityID)
            line.VendingMachineID = VendingMachineID
        ElseIf AddToExisting Then
            ' E.g. an open line of 2 plus 3 ordered asks for 5; without AddToExisting it asks for
            ' 3.
            Quantity += line.Quantity
        End If
        line.CheckRestrictions = CheckRestrictions
        Dim q As Integer = Quantity
        response = line.SetQuantity(Resident, q, price, invProduct, line.SaleEntityID)
        response.Preorder = line
        PreorderID = line.LineID
        ' Read back from the line after SetQuantity, not from Quantity, so it holds what the line
        ' was left with.
        QuantitySet = line.Quantity
        Return response
    End Function

#Region "Collection Overrides"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Default Public Overloads Property Item(ByVal index As Integer) As Preorder
        Get
            ' A new Preorder is built on each read. With a filter active, index counts within the
            ' filtered rows, not the table.
            If _bFilterActive = False Then
                Return New Preorder(_table.Item(index), Me)
            Else
                Return New Preorder(CType(FilteredRows(index), dsPreorders.PreordersRow), Me)
            End If
        End Get
        Set(ByVal Value As Preorder)
            ' Always throws; lines are changed through the Preorder objects instead.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As Preorder)
        ' An exact type test, so a subclass of Preorder is rejected as well.
        If value.GetType Is GetType(Preorder) Then
            _table.AddPreordersRow(CType(value.DataRow, dsPreorders.PreordersRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' Throws on the cast when value is not a Preorder.
        Me.Remove(CType(value, Preorder))
    End Sub

    Public Overrides Function Remove(ByVal value As Preorder) As Boolean
        ' Refused while a filter is active.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each r As dsPreorders.PreordersRow In _table.Rows
            ' Deleted rows are skipped because reading a deleted row's LineID throws. Only the
            ' first row with the LineID is removed, and the method returns at once, so the loop
            ' does not go on over the changed Rows.
            If r.RowState <> DataRowState.Deleted AndAlso r.LineID = value.LineID Then
                _table.Rows.Remove(r)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Preorder)
        ' The unlocked enumerator reads the list live by index.
        Return New PreordersEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Preorder)
        ' The locked enumerator works from a snapshot of the rows that match the current filter
        ' and sort.
        Return New PreordersEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class PreordersEnumerator
        Implements System.Collections.Generic.IEnumerator(Of Preorder)

        ''' <summary>
        ''' Starts before the first row, as IEnumerator requires before MoveNext.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PreorderList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As dsPreorders.PreordersDataTable, ByVal ParentList As PreorderList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' Unlocked, the table, filter and sort arguments go unused. Reads go through the
            ' list's indexer and Count, which follow its active filter at each step.
            If IsLocked Then
                ' A snapshot of the matching rows, so changes to the table while enumerating do not shift it.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        ''' <summary>
        ''' Nothing to release; no resource is held.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As Preorder Implements System.Collections.Generic.IEnumerator(Of Preorder).Current
            Get
                If _IsLocked Then
                    ' The snapshot's row at the current position.
                    Return New Preorder(CType(_rows(_iCurrentRow), dsPreorders.PreordersRow), _ParentList)
                Else
                    ' A live read: a row removed during an unlocked pass shifts the later rows
                    ' down one index.
                    Return _ParentList.Item(_iCurrentRow)
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then Return _iCurrentRow < _rows.Count
            ' Count is read again on each step, so rows added during an unlocked pass are reached.
            Return _iCurrentRow < _ParentList.Count
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Back to before the first row. A locked enumerator replays the same snapshot; it does
            ' not take a new one.
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
