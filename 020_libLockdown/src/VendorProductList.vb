''' <summary>
''' Holds vendor product rows in a typed dataset and exposes them as VendorProduct wrappers. DBFind
''' and DBFind2 empty the list, queue conditions on the shared GlobalSettings.Database object, then
''' call DBSelectQuery to fill _ds through the VendorProducts adapter. Find then searches only the
''' rows already loaded. Item, Remove and the enumerator read either _table or the base class's
''' FilteredRows, depending on whether a filter is active. Each read builds a fresh VendorProduct
''' over the row instead of caching one. A locked enumerator works on a snapshot taken when it is
''' created, while an unlocked one reads the list live.
''' </summary>
Public Class VendorProductList
    Inherits TableCollectionBase(Of VendorProduct)
    ''' <summary>
    ''' _ds owns the table and _table is the same VendorProducts table held as a typed reference;
    ''' New hands both to the base class.
    ''' </summary>
    Protected _ds As clDatabase.dsVendorProducts
    Protected _table As clDatabase.dsVendorProducts.VendorProductsDataTable
    Public Sub New()
        MyBase.New()
        _ds = New clDatabase.dsVendorProducts
        _table = _ds.VendorProducts
        ' Only the first auto-increment column is changed. With seed -1 and step -1, rows added
        ' locally get keys -1, -2, -3 and so on, which stay apart from the positive
        ' VendorProductID values that the All query (VendorProductID > 0) loads.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base class gets this same dataset and table, so its filter, count and clear logic
        ' act on the rows this class fills.
        _Baseds = _ds
        Basetable = _table
    End Sub
    Public Function NewVendorProduct() As VendorProduct
        ' The wrapper is built over _ds, so its row belongs to this list's dataset and not to a
        ' separate one.
        Return New VendorProduct(_ds)
    End Function
    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityIDActive = 3
        InStockByEntityIDActive = 4
        ByEntityIDAll = 5
        InStockByEntityIDAll = 6
        AllActive = 7
        ByProductIDInList = 8
    End Enum
    ''' <summary>
    ''' Always clears the list and passes True on to DBSelectQuery.
    ''' </summary>
    Public Sub DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        DBFind(True, Type, Value)
    End Sub
    ''' <summary>
    ''' Me.Clear() runs whatever ClearRecords says; the flag is only passed on to DBSelectQuery.
    ''' Each case queues one to three conditions on the shared database object, and they must be
    ''' queued before DBSelectQuery runs. Example: InStockByEntityIDActive with Value 42 queues
    ''' EntityID = 42, IsOutOfStock = 0 and IsActive = 1. A Type not listed queues nothing.
    ''' </summary>
    Public Sub DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.VendorProducts.DataAdapter
        Me.Clear()
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByID
                db.AddSelectParameter("VendorProductID", Value)
            Case DBFindEnum.All
                ' All ignores Value; the test VendorProductID > 0 is the only condition sent.
                db.AddSelectParameter("VendorProductID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByEntityIDActive
                db.AddSelectParameter("IsActive", 1)
                db.AddSelectParameter("EntityID", Value)
            Case DBFindEnum.InStockByEntityIDActive
                db.AddSelectParameter("EntityID", Value)
                db.AddSelectParameter("IsOutOfStock", 0)
                db.AddSelectParameter("IsActive", 1)
            Case DBFindEnum.ByEntityIDAll
                db.AddSelectParameter("EntityID", Value)
            Case DBFindEnum.InStockByEntityIDAll
                db.AddSelectParameter("EntityID", Value)
                db.AddSelectParameter("IsOutOfStock", 0)
            Case DBFindEnum.AllActive
                db.AddSelectParameter("VendorProductID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
                db.AddSelectParameter("IsActive", 1)
            Case DBFindEnum.ByProductIDInList
                ' Value is tested with InList against ProductID; the form it must take is decided
                ' inside clDatabase.
                db.AddSelectParameter("ProductID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)

        End Select
        ' The adapter is cast to SqlDataAdapter, so the VendorProducts adapter must be a SqlClient
        ' one or the cast throws InvalidCastException.
        db.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter))

    End Sub
    Public Enum DBFind2Enum
        ByEntityAndProductID = 1
    End Enum
    ''' <summary>
    ''' Same flow as DBFind, but with two values. An unknown Type leaves the list cleared and
    ''' returns without querying.
    ''' </summary>
    Public Sub DBFind2(ByVal Type As DBFind2Enum, ByVal Value1 As Object, ByVal Value2 As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.VendorProducts.DataAdapter
        Me.Clear()
        _iCurrentRow = 0
        Select Case Type
            Case DBFind2Enum.ByEntityAndProductID
                db.AddSelectParameter("EntityID", Value1)
                db.AddSelectParameter("ProductID", Value2)
            Case Else
                Exit Sub
        End Select
        db.DBSelectQuery(True, _ds, CType(da, SqlClient.SqlDataAdapter))

    End Sub
    Public Enum FindEnum
        ByVendorProductID = 1
        ByProductID = 2
        ByVendorSKU = 3
    End Enum
    ''' <summary>
    ''' Searches only rows already in _table, not the database. Numeric IDs go into the filter text
    ''' as they are. SKU text has each single quote doubled, so AB'1 becomes SKU = 'AB''1'.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object, Optional ByVal AllowMultiple As Boolean = False) As VendorProduct
        Dim rows() As clDatabase.dsVendorProducts.VendorProductsRow

        Select Case Type
            Case FindEnum.ByVendorProductID
                rows = CType(_table.Select("VendorProductID = " & Value.ToString), clDatabase.dsVendorProducts.VendorProductsRow())
            Case FindEnum.ByProductID
                rows = CType(_table.Select("ProductID = " & Value.ToString), clDatabase.dsVendorProducts.VendorProductsRow())
            Case FindEnum.ByVendorSKU
                rows = CType(_table.Select("SKU = '" & Value.ToString.Replace("'", "''") & "'"), clDatabase.dsVendorProducts.VendorProductsRow())
        End Select

        ' GetUpperBound(0) is the count minus one: 0 means one match, above 0 means several, and
        ' -1 means none. With AllowMultiple True and several matches, only the first row is
        ' wrapped and returned.
        If rows.GetUpperBound(0) > 0 And AllowMultiple = False Then
            Throw New Exception("Multiple items found with the same identifiers.")
        End If

        If rows.GetUpperBound(0) < 0 Then
            'No records where found
            Return Nothing
        Else
            'Return the vendor product
            Return New VendorProduct(rows(0))
        End If
    End Function
    Public Enum FindByTwoEnum
        ByVendorIDProductID = 1
    End Enum
    ''' <summary>
    ''' Uses the same rules as Find, matching EntityID and ProductID together. AllowMultiple has no
    ''' default in this overload.
    ''' </summary>
    Public Function Find(ByVal Type As FindByTwoEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal AllowMultiple As Boolean) As VendorProduct
        Dim rows() As clDatabase.dsVendorProducts.VendorProductsRow

        Select Case Type
            Case FindByTwoEnum.ByVendorIDProductID
                rows = CType(_table.Select("EntityID = " & Value1.ToString & " and ProductID = " & Value2.ToString), clDatabase.dsVendorProducts.VendorProductsRow())
        End Select
        If rows.GetUpperBound(0) > 0 And AllowMultiple = False Then
            Throw New Exception("Multiple items found with the same identifiers.")
        End If

        If rows.GetUpperBound(0) < 0 Then
            'No records where found
            Return Nothing
        Else
            'Return the product
            Return New VendorProduct(rows(0))
        End If
    End Function
    '
    '   Collection overrides
    '
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Lets the base class reach items through the typed indexer.
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' The index counts positions in FilteredRows while a filter is active and in _table otherwise,
    ''' so one index can name different rows before and after a filter is set.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As VendorProduct
        Get
            If Me._bFilterActive = False Then
                Dim row As clDatabase.dsVendorProducts.VendorProductsRow = _table(index)
                Return New VendorProduct(row)
            Else
                Return New VendorProduct(FilteredRows(index))
            End If

        End Get
        Set(ByVal Value As VendorProduct)
            ' Assignment through the indexer always throws, so the indexer can only be read.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    Public Overrides Sub Add(ByVal value As VendorProduct)
        ' The test is for the exact type, so a subclass of VendorProduct is rejected. A row from
        ' another table is copied in with ImportRow, which keeps its values and row state. A row
        ' already in _table is left alone so it is not added twice.
        If value.GetType Is GetType(VendorProduct) Then
            If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)

        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, VendorProduct))
    End Sub
    Public Overrides Function Remove(ByVal value As VendorProduct) As Boolean
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If
        ' Matches on VendorProductID and removes only the first match. Returning right after
        ' Rows.Remove ends the For Each before the changed collection is stepped again.
        ' Rows.Remove takes the row out of the table instead of marking it Deleted.
        For Each productRow As clDatabase.dsVendorProducts.VendorProductsRow In _table.Rows
            If productRow.VendorProductID = value.VendorProductID Then
                _table.Rows.Remove(productRow)
                Return True
            End If
        Next
        Return False
    End Function

    '
    '   Enumerator support
    '
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of VendorProduct)
        ' The unlocked enumerator ignores the filter and sort it receives and reads the parent by
        ' index.
        Return New VendorProductEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of VendorProduct)
        ' The locked enumerator copies the matching rows once, so later changes to the list do not
        ' change what it returns.
        Return New VendorProductEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    Public Class VendorProductEnumerator
        Implements IEnumerator(Of VendorProduct)
        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on position 0 before Current is read.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As VendorProductList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of VendorProduct).Dispose

        End Sub
        Sub New(ByVal table As clDatabase.dsVendorProducts.VendorProductsDataTable, ByVal ParentList As VendorProductList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked = True Then
                ' Select applies the list's filter and sort to current rows only, so rows marked
                ' Deleted are left out. _rows stays unset when unlocked, and nothing reads it
                ' then.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Public ReadOnly Property Current() As VendorProduct Implements IEnumerator(Of VendorProduct).Current
            Get
                ' Unlocked reads go through the parent at the current position, so rows added or
                ' removed during the loop shift what comes back.
                If _IsLocked = True Then
                    Dim row As clDatabase.dsVendorProducts.VendorProductsRow = CType(_rows(_iCurrentRow), clDatabase.dsVendorProducts.VendorProductsRow)
                    Return New VendorProduct(row)
                Else
                    If _ParentList.IsFilterActive = True Then
                        Dim row As clDatabase.dsVendorProducts.VendorProductsRow = CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsVendorProducts.VendorProductsRow)
                        Return New VendorProduct(row)
                    Else
                        Dim row As clDatabase.dsVendorProducts.VendorProductsRow = _ParentList._table(_iCurrentRow)
                        Return New VendorProduct(row)
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                ' Locked stops after the last snapshot row. Unlocked stops at the parent's Count,
                ' checked again on each call. With 3 rows, calls one to three return True and the
                ' fourth returns False.
                If _iCurrentRow > (_rows.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > (_ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Going back to -1 makes the next MoveNext start again at the first row.
            _iCurrentRow = -1
        End Sub

    End Class
End Class
