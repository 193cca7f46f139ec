' Holds products as rows of one private dsProducts table and hands them out as Product wrappers
' built on each access, so edits through a wrapper change the list's row. DBFind fills the table
' from GlobalSettings.Database in one of several query modes, while Find searches only the rows
' already loaded. Enumeration is either live, reading through Item and the list's current filter,
' or locked on a snapshot of the rows taken when it starts. The ID list helpers turn the loaded
' products into an IN list for later queries.
Imports clDatabase

Public Class ProductList
    Inherits TableCollectionBase(Of Product)

    ''' <summary>
    ''' The dataset and its Products table, which are also given to the base class so that its
    ''' filter, Count and Clear work on the same rows.
    ''' </summary>
    Protected _ds As dsProducts
    Protected _table As dsProducts.ProductsDataTable

    Public Sub New()
        _ds = New dsProducts
        _table = _ds.Products
        ' Only the first auto-increment column is changed; new rows then get keys -1, -2, -3 in
        ' turn.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                ' New rows get negative keys so they cannot collide with the keys loaded from the database.
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    Public Function NewProduct() As Product
        ' The new product's row is added to this list's table with the defaults from
        ' Product.NewData, so it is counted at once and carries a negative ProductID.
        Return New Product(_ds)
    End Function

#Region "Database"
    ''' <summary>
    ''' Members after LoadByProductOrderCodeAndIsOnsiteItem have no explicit value and take 10
    ''' through 13 in order.
    ''' </summary>
    Public Enum DBFindEnum
        All = 1
        AllProducts = 2
        AllActiveProducts = 3
        ByProductID = 4
        ByOrderCode = 5
        ProductIDList = 6
        ActiveProductsSoldByPriceListID = 7
        NotOnsiteProducts = 8
        LoadByProductOrderCodeAndIsOnsiteItem = 9
        FindByFundID
        dbfAllActiveNotManagerItem
        dbfAllActiveBulk
        eProductIsBulk
    End Enum

    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        ' This overload always clears the loaded rows first.
        Return DBFind(True, Type, Value)
    End Function

    ''' <summary>
    ''' Loads products. ProductIDList takes an ID list such as "(-1,5,9)"; NotOnsiteProducts are the active products
    ''' that are no onsite items; ActiveProductsSoldByPriceListID
    ''' the ID of a price list, whose active prices name the products.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = .TableAdapters.Products.DataAdapter
            ' With ClearRecords False the query's rows join those already loaded; either way the
            ' row cursor restarts at 0.
            If ClearRecords Then Clear()
            _iCurrentRow = 0
            Select Case Type
                Case DBFindEnum.All, DBFindEnum.AllProducts
                    ' ProductID <> 0 selects every stored product; All and AllProducts run the
                    ' same query.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "ProductID", 0, SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.AllActiveProducts
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByProductID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "ProductID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByOrderCode
                    .DBSelectQuery(ClearRecords, _ds, adapter, "OrderCode", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ProductIDList
                    .DBSelectQuery(ClearRecords, _ds, adapter, "ProductID", Value, SearchParameter.ParamTestEnum.InList)
                Case DBFindEnum.NotOnsiteProducts
                    ' Conditions registered with AddSelectParameter come before the DBSelectQuery
                    ' call that names no column of its own; here both are needed, active and not
                    ' onsite.
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsOnsiteItem", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.LoadByProductOrderCodeAndIsOnsiteItem
                    .AddSelectParameter("OrderCode", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsOnsiteItem", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ActiveProductsSoldByPriceListID
                    ' The product IDs come from a separate price list load: its rows are filtered
                    ' to the active prices and turned into an ID list, and the filter is dropped
                    ' again before the product query uses that list.
                    Dim prices As New ProductPriceList
                    prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, Value)
                    prices.ActivateFilter("IsActive = True", "")
                    Dim ids As String = prices.BuildIDList(ProductPriceList.IDListTypeEnum.ProductID)
                    prices.DeactivateFilter()
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("ProductID", ids, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.FindByFundID
                    ' The products whose inventory entry is assigned to the (onsite commissary) fund Value.
                    .AddSelectParameter(" ProductID IN (SELECT InventoryProducts.ProductID FROM InventoryProducts, InventoryProductFundAssignments WHERE InventoryProducts.InventoryProductID = InventoryProductFundAssignments.InventoryProductID AND InventoryProductFundAssignments.FundID = " & CLng(Value) & ")", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.dbfAllActiveNotManagerItem
                    ' The active products counted one by one, not the kits (bulk kits are added by dbfAllActiveBulk).
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsKit", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                ' eProductIsBulk takes every kit with one part line, active or not;
                ' dbfAllActiveBulk adds the active test.
                Case DBFindEnum.eProductIsBulk, DBFindEnum.dbfAllActiveBulk
                    ' A bulk product is a kit made of exactly one part line.
                    If Type = DBFindEnum.dbfAllActiveBulk Then .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsKit", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Counting rows per KitProductID counts part lines, not units: a kit with one
                    ' part line of quantity 6 still qualifies.
                    .AddSelectParameter(" ProductID IN (SELECT KitProductID FROM KitProducts GROUP BY KitProductID HAVING COUNT(*) = 1) ", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
            End Select
        End With
        ' The loaded products are in the list itself; the return value is always Nothing.
        Return Nothing
    End Function
#End Region

    Public Enum FindEnum
        ByProductID = 1
        ByOrderCode = 2
    End Enum

    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As Product
        Dim rows() As DataRow = Nothing
        Select Case Type
            Case FindEnum.ByProductID
                ' Only the loaded rows are searched, and Val takes the leading number, so "42abc"
                ' finds ProductID 42. DataTable.Select returns current rows only, so deleted rows
                ' are not found.
                rows = _table.Select("ProductID = " & CLng(Val(Value)))
            Case FindEnum.ByOrderCode
                rows = _table.Select("OrderCode = " & CLng(Val(Value)))
        End Select
        If rows Is Nothing OrElse rows.Length = 0 Then Return Nothing
        ' More than one matching row throws rather than picking one of them.
        If rows.Length > 1 Then Throw New Exception("Multiple products found with the same identifier.")
        ' The wrapper shares the found row, so edits through it change this list's table.
        Return New Product(CType(rows(0), dsProducts.ProductsRow))
    End Function

    ''' <summary>
    ''' The product IDs of the list as an IN list: "(-1,5,9)"; "(-1)" when empty.
    ''' </summary>
    Public Function MakeListString() As String
        Return BuildProductIDListForRange(0, Count)
    End Function

    ''' <summary>
    ''' The IDs of the products at positions FirstIndex through LastIndex, as an IN list. Positions count
    ''' from 1, as the reports' product counters do when they fetch the next batch.
    ''' </summary>
    Public Function BuildProductIDListForRange(ByVal FirstIndex As Integer, ByVal LastIndex As Integer) As String
        Dim sb As New System.Text.StringBuilder("(-1")
        ' Positions are clamped to the list: with 4 products, FirstIndex 3 and LastIndex 9 give
        ' indexes 2 and 3, so the third and fourth IDs follow the leading -1. FirstIndex 0, as
        ' MakeListString passes it, starts at the first product. The -1 keeps the IN list valid
        ' SQL when no product falls in the range.
        For i As Integer = Math.Max(0, FirstIndex - 1) To Math.Min(LastIndex, Count) - 1
            sb.Append(",").Append(Item(i).ProductID)
        Next
        Return sb.Append(")").ToString
    End Function

#Region "Collection Overrides"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Default Public Overloads Property Item(ByVal index As Integer) As Product
        Get
            ' Each read builds a new Product, so two reads of one index give different objects
            ' over the same row; with a filter active, the index counts filtered rows.
            If _bFilterActive = False Then
                Return New Product(_table.Item(index))
            Else
                Return New Product(CType(FilteredRows(index), dsProducts.ProductsRow))
            End If
        End Get
        Set(ByVal Value As Product)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As Product)
        ' Only an exact Product passes; subclasses are rejected as well.
        If value.GetType Is GetType(Product) Then
            _table.AddProductsRow(CType(value.DataRow, dsProducts.ProductsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, Product))
    End Sub

    Public Overrides Function Remove(ByVal value As Product) As Boolean
        ' Removal is refused while a filter is active, because it works on the unfiltered table.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each r As dsProducts.ProductsRow In _table.Rows
            ' The first undeleted row with the same ProductID is taken out with Rows.Remove, which
            ' detaches it rather than marking it deleted, so the table keeps no deleted row for a
            ' later save to act on.
            If r.RowState <> DataRowState.Deleted AndAlso r.ProductID = value.ProductID Then
                _table.Rows.Remove(r)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Product)
        ' The live enumerator; the filter and sort are passed in, but only a locked enumerator
        ' uses them.
        Return New ProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Product)
        Return New ProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class ProductsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of Product)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ProductList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As dsProducts.ProductsDataTable, ByVal ParentList As ProductList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' When the enumerator is not locked, no rows are copied; Current and MoveNext then go
            ' through the parent list, so rows added or removed during the loop change what comes
            ' next.
            If IsLocked Then
                ' A snapshot of the matching rows, so changes to the table while enumerating do not shift it.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As Product Implements System.Collections.Generic.IEnumerator(Of Product).Current
            Get
                If _IsLocked Then
                    ' Each call to Current builds a new wrapper over the snapshot row.
                    Return New Product(CType(_rows(_iCurrentRow), dsProducts.ProductsRow))
                Else
                    Return _ParentList.Item(_iCurrentRow)
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then Return _iCurrentRow < _rows.Count
            ' The live count is read on every step, so it follows the list's filter at that
            ' moment.
            Return _iCurrentRow < _ParentList.Count
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
