' Wraps rows of the product pricing and product UPC typed datasets in list and item objects that
' load records from the database, search the loaded rows and enumerate them. Each list owns its
' own typed dataset, gives the dataset and its table to TableCollectionBase, and builds a fresh
' wrapper over a row on every index lookup or enumeration step. The DBFind methods may clear the
' list, then either pass one condition straight to DBSelectQuery or first add select parameters to
' the shared global database object and call DBSelectQuery with no column, which uses those
' parameters. ProductUPC checks its row before saving by loading every stored record with the same
' UPC. ProductUnits maps unit enum values to display text.
Imports clDatabase
Imports libDebitCards
Imports System.Data.SqlClient

''' <summary>
''' Holds ProductPricing rows loaded from the database; the base class receives the same dataset and
''' table, so its filter, count and clear members work on the rows this class reads and wraps.
''' </summary>
Public Class ProductPriceList
    Inherits TableCollectionBase(Of ProductPrice)

    Protected _ds As dsProductPricing
    Protected _table As dsProductPricing.ProductPricingDataTable


    ''' <summary>
    ''' Creates a new list of ProductPrice
    ''' </summary>
    Public Sub New()
        'Keep a private ref to the dataset so we don't get it confused with the private reference in shareds.
        _ds = New dsProductPricing
        _table = _ds.ProductPricing
        ' Only the first auto-increment column of the dataset's first table is changed, so rows
        ' created locally get keys -1, -2, -3 and so on.
        Dim col As DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' These base assignments must follow the column setup so the base class sees the
        ' configured dataset.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    ''' <summary>
    ''' Builds the item against this list's own dataset rather than a new one.
    ''' </summary>
    Public Function NewProductPrice() As ProductPrice
        Return New ProductPrice(_ds)
    End Function


#Region "Database"
    ''' <summary>
    ''' ByProductIDInList has no explicit value, so it takes 10, one above the member before it;
    ''' ByPriceListIDListAndProductIDList is handled only by the four-argument DBFind.
    ''' </summary>
    Enum DBFindEnum
        ByID = 1
        All = 2
        ByPriceListID = 3
        ByProductID = 4
        AllOutOfStock = 5
        ByProductIDOutOfStock = 6
        ByPriceListIDList = 7
        AllWithExemptAmount = 8
        ByPriceListIDListAndProductIDList = 9
        ByProductIDInList
    End Enum

    Enum DBDeleteEnum
        ByID = 1
        All = 2
        ByPriceListID = 3
    End Enum

    Enum DBLoadEnum
        PickListsByPricelistID = 1
    End Enum

    ''' <summary>
    ''' Only adds two select parameters to DB and runs nothing; the caller must then call
    ''' DBSelectQuery with no column arguments, which combines OutOfStock = 1 with ProductID in a
    ''' list such as "(-1,4,9)".
    ''' </summary>
    Public Sub DBBuild_OutOfStockInProductList(ByRef DB As clDatabase.Database, ByVal ProductIDsList As String)
        DB.AddSelectParameter("OutOfStock", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        DB.AddSelectParameter("ProductID", ProductIDsList, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
    End Sub

    ''' <summary>
    ''' wrapper for the more complex version of this (see below)
    ''' </summary>
    ''' <param name="Type">see DBFindEnum</param>
    ''' <param name="Value">depends on Type. see DBFindEnum</param>
    ''' <returns>see DBFindEnum</returns>
    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        ' Always passes True, so this form empties the list before loading.
        DBFind(True, Type, Value)
    End Function

    ''' <summary>
    ''' Find records in the database
    ''' </summary>
    ''' <param name="Type"> see DBFindEnum</param>
    ''' <param name="Value">depends on Type. see DBFindEnum</param>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.ProductPricing.DataAdapter
            ' With ClearRecords False the list is not cleared and matching records are added to
            ' the rows already loaded; the flag is also passed on to DBSelectQuery.
            If ClearRecords Then Clear()
            _iCurrentRow = 0
            Select Case Type
                Case DBFindEnum.ByID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PricingID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.All
                    ' PricingID <> 0 is used as a condition that matches every stored row whose
                    ' PricingID is not 0.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PricingID", "0", SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.AllWithExemptAmount
                    ' Both parameters are added to the shared database object first, then the
                    ' parameterless DBSelectQuery runs them together: PricingID not 0 and
                    ' ExemptAmount above 0.
                    .AddSelectParameter("PricingID", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("ExemptAmount", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ByPriceListID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByPriceListIDList
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", Value, SearchParameter.ParamTestEnum.InList)
                Case DBFindEnum.ByProductID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "ProductID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllOutOfStock
                    .DBSelectQuery(ClearRecords, _ds, adapter, "OutOfStock", 1, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByProductIDOutOfStock
                    ' Value is passed on as the ProductID list text, so it must already be in the
                    ' "(...)" form.
                    DBBuild_OutOfStockInProductList(Globals.GlobalSettings.Database, Value)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ByProductIDInList
                    ' Value is a product ID list such as "(-1,4,9)".
                    .DBSelectQuery(ClearRecords, _ds, adapter, "ProductID", Value, SearchParameter.ParamTestEnum.InList)
            End Select
        End With
    End Function

    ''' <summary>
    ''' Same cases as the three-argument form plus the combined list search; here
    ''' AllWithExemptAmount and ByProductIDInList match no case, so nothing is loaded and the list
    ''' is only cleared when ClearRecords is True.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object)
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.ProductPricing.DataAdapter
            If ClearRecords Then Clear()
            _iCurrentRow = 0
            Select Case Type
                Case DBFindEnum.ByID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PricingID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.All
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PricingID", "0", SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.ByPriceListID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByPriceListIDList
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", Value, SearchParameter.ParamTestEnum.InList)
                Case DBFindEnum.ByProductID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "ProductID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllOutOfStock
                    .DBSelectQuery(ClearRecords, _ds, adapter, "OutOfStock", 1, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByProductIDOutOfStock
                    DBBuild_OutOfStockInProductList(Globals.GlobalSettings.Database, Value)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ByPriceListIDListAndProductIDList
                    ' Value is a price list ID list and Value2 a product ID list, each in the
                    ' "(-1,...)" form BuildIDList produces, so a row must match both lists.
                    .AddSelectParameter("PriceListID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("ProductID", Value2, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
            End Select
        End With
    End Function

    ''' <summary>
    ''' Fills a separate DataSet rather than this list's dataset; a Type with no case returns the
    ''' empty DataSet.
    ''' </summary>
    Public Function DBLoadDS(ByVal Type As DBLoadEnum, ByVal Value As Object) As DataSet
        Dim DTReturn As New DataSet
        Select Case Type
            Case DBLoadEnum.PickListsByPricelistID
                'Value holds the ID of the price list
                Dim priceListID As Long
                ' If Value does not parse, priceListID stays 0, so the query runs for PriceListID
                ' = 0; Value "17" gives "... WHERE PriceListID = 17 ORDER BY PickList DESC".
                Long.TryParse(Convert.ToString(Value), priceListID)
                With Globals.GlobalSettings.Database
                    'Pick lists are listed in descending order
                    .FillDataSet(DTReturn, "SELECT DISTINCT PickList FROM ProductPricing WHERE PriceListID = " & priceListID & " ORDER BY PickList DESC")
                End With
        End Select

        Return DTReturn
    End Function
#End Region

    Public Enum FindEnum
        ByProductID = 1
        ByProductIDAndPriceList = 2
    End Enum

    Public Function Find(Type As FindEnum, Value As Object) As ProductPrice
        ' Passes Nothing for Value2, which only ByProductIDAndPriceList reads.
        Return Find(Type, Value, Nothing)
    End Function

    ''' <summary>
    ''' Searches only rows already loaded into _table, not the database; Value 12 with ByProductID
    ''' builds the filter "ProductID = 12".
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object, Value2 As Object) As ProductPrice
        Dim rows() As dsProductPricing.ProductPricingRow

        Select Case Type
            Case FindEnum.ByProductID
                rows = _table.Select("ProductID = " & Value.ToString)
            Case FindEnum.ByProductIDAndPriceList
                rows = _table.Select("ProductID = " & Value.ToString & " AND PriceListID = " & Value2.ToString)
        End Select
        ' GetUpperBound(0) is -1 for no rows, so Nothing is returned; 0 for one row, which is
        ' wrapped; 1 or more for two or more rows, which throws.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple product pricing found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New ProductPrice(rows(0))
        End If
    End Function

    Public Enum IDListTypeEnum
        ProductID = 1
        PricelistID = 2
    End Enum

    ''' <summary>
    ''' Builds a SQL-style IN list from the IDs of the rows this list enumerates, and the current
    ''' filter applies; product IDs 4 and 9 give "(-1,4,9)".
    ''' </summary>
    Public Function BuildIDList(Type As IDListTypeEnum) As String
        Dim sb As New System.Text.StringBuilder
        ' Starting with -1 means an empty list still yields "(-1)"; as the builder is then already
        ' longer than one character, every ID gets a comma before it.
        sb.Append("(-1")
        For Each pr As ProductPrice In Me
            If sb.Length > 1 Then sb.Append(",")

            Select Case Type
                Case IDListTypeEnum.ProductID
                    sb.Append(pr.ProductID)
                Case IDListTypeEnum.PricelistID
                    sb.Append(pr.PriceListID)
            End Select
        Next
        sb.Append(")")
        Return sb.ToString
    End Function


#Region "Collection Overrides"


    ''' <summary>
    ''' Retrieves the child item at the specified index.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Lets the base class reach items through Item without knowing the ProductPrice type.
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Find a ProductPrice given its index
    ''' </summary>
    ''' <param name="index">the index of the ProductPrice as an integer</param>
    ''' <returns>ProductPrice</returns>
    ''' <remarks>Errors on invalid ProductPrice index</remarks>
    Public Property Item(ByVal index As Integer) As ProductPrice
        Get
            ' With a filter active the index counts within FilteredRows, so the same index can
            ' name a different row than in the unfiltered table.
            If _bFilterActive = False Then
                Return New ProductPrice(_table.Item(index))
            Else
                Return New ProductPrice(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As ProductPrice)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Add a ProductPrice to the ProductPriceList
    ''' </summary>
    ''' <param name="value">The ProductPrice to add</param>
    ''' <remarks>Bad data type</remarks>
    Public Overrides Sub Add(ByVal value As ProductPrice)
        ' Compares exact types, so an instance of a type derived from ProductPrice is rejected
        ' with "Bad data type".
        If value.GetType Is GetType(ProductPrice) Then
            Dim ua As ProductPrice = value
            ' A row of another table is copied in; a row of this list's table is already in it.
            If ua.DataRow.RowState = DataRowState.Detached Then
                _table.AddProductPricingRow(ua.DataRow)
            ElseIf ua.DataRow.Table IsNot _table Then
                _table.ImportRow(ua.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' CType throws InvalidCastException if value is not a ProductPrice.
        Me.Remove(CType(value, ProductPrice))
    End Sub

    ''' <summary>
    ''' Remove a ProductPrice from the ProductPriceList
    ''' </summary>
    ''' <param name="value">The ProductPrice to remove from the list</param>
    ''' <remarks>filter active can not remove</remarks>
    Public Overrides Function Remove(ByVal value As ProductPrice) As Boolean
        ' Removal is refused while a filter is active.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        ' Matches on PricingID and removes only the first matching row; Rows.Remove takes the row
        ' out of the table instead of marking it deleted.
        For Each r As dsProductPricing.ProductPricingRow In _table.Rows
            If r.PricingID = value.PricingID Then
                _table.Rows.Remove(r)
                ' Returning at once stops the For Each from going on over a collection that was
                ' just changed.
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Retrieves an enumerator for thie ProductPriceList
    ''' </summary>
    ''' <returns>ProductPrice()</returns>
    Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ProductPrice)
        ' Unlocked: reads rows live from this list on every step; the filter and sort arguments
        ' are only used by the locked form.
        Return New ProductPriceEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ProductPrice)
        ' Locked: takes a snapshot of the filtered, sorted rows when the enumerator is created.
        Return New ProductPriceEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class ProductPriceEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ProductPrice)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext moves to row 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ProductPriceList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
            'No Op
        End Sub

        Public Sub New(ByVal table As dsProductPricing.ProductPricingDataTable, ByVal ParentList As ProductPriceList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' CurrentRows leaves out deleted rows; rows later added to or removed from the
                ' table do not change this snapshot's membership.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        ' This property enables you to get item the current element in the enumeration.
        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As ProductPrice Implements System.Collections.Generic.IEnumerator(Of ProductPrice).Current
            Get
                ' Locked enumerators index the snapshot; unlocked ones check the parent's filter
                ' state on each read, so changing the filter during enumeration changes which row
                ' an index names.
                If _IsLocked Then
                    Return New ProductPrice(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New ProductPrice(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New ProductPrice(_ParentList._table.Item(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Moves the current index to the next item
        ''' </summary>
        ''' <returns>False if there is no next item</returns>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The parent Count is read on every step, so rows added or removed during an
                ' unlocked enumeration move the end point.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Reset the index of the enumerator
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Returns to the position before the first row; a locked enumerator keeps its original
            ' snapshot.
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class

Public Class ProductUnits
    Public Enum ProductUnitTypes
        Unit_Each = 0
        Unit_Case = 1
        Unit_Pair = 2
        Unit_Pallet = 3
        Unit_Roll = 4
        Unit_Book = 5
        Unit_Box = 6
        Unit_Pack = 7
        Unit_Bag = 8
        Unit_Dozen = 9
        Unit_Card = 10
        Unit_Carton = 11
        Unit_Sheet = 12
    End Enum
    ''' <summary>
    ''' Returns the display word for a unit; a value outside 0 to 12, such as CType(13,
    ''' ProductUnitTypes), returns "".
    ''' </summary>
    Public Shared Function DisplayUnitType(Type As ProductUnitTypes) As String
        Select Case Type
            Case ProductUnitTypes.Unit_Case
                Return "Case"
            Case ProductUnitTypes.Unit_Each
                Return "Each"
            Case ProductUnitTypes.Unit_Pair
                Return "Pair"
            Case ProductUnitTypes.Unit_Pallet
                Return "Pallet"
            Case ProductUnitTypes.Unit_Roll
                Return "Roll"
            Case ProductUnitTypes.Unit_Book
                Return "Book"
            Case ProductUnitTypes.Unit_Box
                Return "Box"
            Case ProductUnitTypes.Unit_Pack
                Return "Pack"
            Case ProductUnitTypes.Unit_Bag
                Return "Bag"
            Case ProductUnitTypes.Unit_Dozen
                Return "Dozen"
            Case ProductUnitTypes.Unit_Card
                Return "Card"
            Case ProductUnitTypes.Unit_Carton
                Return "Carton"
            Case ProductUnitTypes.Unit_Sheet
                Return "Sheet"
            Case Else
                Return ""
        End Select
    End Function
End Class

Public Class ProductUPC
    Inherits TableBase
    Protected _row As dsProductUPCs.ProductUPCsRow

#Region "Constructors"
    ''' <summary>
    ''' Each constructor calls NewPrep before setting the row and NewPost after it.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsProductUPCs)
        NewPost()
    End Sub

    ''' <summary>
    ''' Keeps the given row itself, so property changes write straight into that row and its table.
    ''' </summary>
    Public Sub New(ByRef row As dsProductUPCs.ProductUPCsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As dsProductUPCs)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' The new row is added to the dataset's table at once, so it is never detached; its defaults
    ''' of an empty UPC and ProductID 0 fail Validate until real values are set.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsProductUPCs)
        _row = ds.ProductUPCs.NewProductUPCsRow
        MyBase._Baserow = _row
        _row.UPC = ""
        _row.ProductID = 0
        ds.ProductUPCs.AddProductUPCsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property UPC() As String
        Get
            Return _row.UPC
        End Get
        Set(ByVal Value As String)
            ' The value passes through TruncateStringForDB with this row and the "UPC" column name
            ' before it is stored.
            _row.UPC = TruncateStringForDB(_row, "UPC", Value)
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
#End Region

#Region "Database"
    ''' <summary>
    ''' Rejects a blank or whitespace UPC and a ProductID below 1, then checks the database for the
    ''' same UPC on another product.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.UPC.Trim.Length < 1 Then Throw New ArgumentException("UPC must be specified.")
        If _row.ProductID < 1 Then Throw New ArgumentException("ProductID must be specified.")

        'Make sure another product does not use this UPC
        Dim l As New ProductUPCList()
        ' Reads stored records only, so unsaved rows elsewhere are not checked; a stored record
        ' with this same ProductID passes, so saving an existing UPC for its own product again is
        ' allowed.
        l.DBFind(ProductUPCList.DBFindEnum.ByUPC, UPC)
        For Each u As ProductUPC In l
            If u.ProductID <> ProductID Then
                Throw New DuplicateUPCException
            End If
        Next
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Hands the changed rows to DBSaveHandler with the ProductUPCs table adapter's
        ' DataAdapter.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.ProductUPCs.DataAdapter, rows)
    End Sub
#End Region

End Class

''' <summary>
''' Holds ProductUPCs rows, set up and enumerated the same way as ProductPriceList, with UPC as the
''' key for Find and Remove.
''' </summary>
Public Class ProductUPCList
    Inherits TableCollectionBase(Of ProductUPC)

    Protected _ds As dsProductUPCs
    Protected _table As dsProductUPCs.ProductUPCsDataTable

#Region "Constructors"
    Public Sub New()
        _ds = New dsProductUPCs
        _table = _ds.ProductUPCs
        Dim col As DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    Public Function NewProductUPC() As ProductUPC
        Return New ProductUPC(_ds)
    End Function
#End Region

#Region "Database"
    Enum DBFindEnum
        ByUPC = 1
        All = 2
        ByProductID = 3
    End Enum

    ''' <summary>
    ''' Runs the delete straight against the database; rows already loaded in this list are left
    ''' unchanged.
    ''' </summary>
    Public Function DBDeleteUPCList(ProductID As Integer)
        Globals.GlobalSettings.Database.SQLNonQuery("DELETE FROM ProductUPCs WHERE ProductID = " & ProductID)
    End Function

#End Region

    ''' <summary>
    ''' Always empties the list first and passes True to DBSelectQuery, so results never add to
    ''' earlier loads.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.ProductUPCs.DataAdapter
            Clear()
            _iCurrentRow = 0
            Select Case Type
                Case DBFindEnum.ByUPC
                    .DBSelectQuery(True, _ds, adapter, "UPC", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.All
                    ' All is a "greater than empty string" test on UPC, which leaves out records
                    ' whose UPC is empty.
                    .DBSelectQuery(True, _ds, adapter, "UPC", "", SearchParameter.ParamTestEnum.GreaterThan)
                Case DBFindEnum.ByProductID
                    .DBSelectQuery(True, _ds, adapter, "ProductID", Value, SearchParameter.ParamTestEnum.Equal)
            End Select
        End With
    End Function

    Public Enum FindEnum
        ByUPC = 1
    End Enum

    Public Function Find(Type As FindEnum, Value As Object) As ProductUPC
        Dim rows() As dsProductUPCs.ProductUPCsRow

        Select Case Type
            Case FindEnum.ByUPC
                ' Wraps Value in single quotes, so "012345" gives the filter "UPC = '012345'"; the
                ' upper-bound checks below work as in ProductPriceList.Find.
                rows = _table.Select("UPC = '" & Value.ToString & "'")
        End Select
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple UPCs found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New ProductUPC(rows(0))
        End If
    End Function

#Region "Collection Overrides"

    ''' <summary>
    ''' Retrieves the child item at the specified index.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Public Property Item(ByVal index As Integer) As ProductUPC
        Get
            ' With a filter active the index counts within FilteredRows rather than the whole
            ' table.
            If Not _bFilterActive Then
                Return New ProductUPC(_table.Item(index))
            Else
                Return New ProductUPC(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As ProductUPC)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As ProductUPC)
        Dim ua As ProductUPC
        ' Same rules as ProductPriceList.Add: exact type only, detached rows are added, rows of
        ' another table are imported, and rows already in this table are left alone.
        If value.GetType Is GetType(ProductUPC) Then
            ua = value
            ' A row of another table is copied in; a row of this list's table is already in it.
            If ua.DataRow.RowState = DataRowState.Detached Then
                _table.AddProductUPCsRow(ua.DataRow)
            ElseIf ua.DataRow.Table IsNot _table Then
                _table.ImportRow(ua.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, ProductUPC))
    End Sub

    Public Overrides Function Remove(ByVal value As ProductUPC) As Boolean
        ' Matches on UPC rather than an ID and removes only the first matching row, returning at
        ' once after changing the collection.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each r As dsProductUPCs.ProductUPCsRow In _table.Rows
            If r.UPC = value.UPC Then
                _table.Rows.Remove(r)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ProductUPC)
        ' The row state argument is used only by locked enumerators; this unlocked one reads live
        ' rows.
        Return New ProductUPCEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ProductUPC)
        Return New ProductUPCEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Locked enumerator over a caller-chosen row state, such as DataViewRowState.Added for rows
    ''' added since the last AcceptChanges, returned as a non-generic IEnumerator.
    ''' </summary>
    Public Function GetLockedEnumeratorView(View As DataViewRowState) As System.Collections.IEnumerator
        Return New ProductUPCEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    ''' <summary>
    ''' An Enumerator for ProductUPCs
    ''' </summary>
    Public Class ProductUPCEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ProductUPC)

#Region "Members"
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ProductUPCList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
#End Region

        Public Sub Dispose() Implements System.IDisposable.Dispose
            'No Op
        End Sub
#Region "Constructor"
        Public Sub New(ByVal table As dsProductUPCs.ProductUPCsDataTable, ByVal ParentList As ProductUPCList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            If IsLocked Then
                ' Filter, sort and View apply only here; an unlocked enumerator ignores them and
                ' reads the parent list on each step.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
#End Region

        ' This property enables you to get item the current element in the enumeration.
        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As ProductUPC Implements System.Collections.Generic.IEnumerator(Of ProductUPC).Current
            Get
                If _IsLocked Then
                    Return New ProductUPC(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New ProductUPC(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New ProductUPC(_ParentList._table.Item(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' Unlocked enumeration ends at the parent's current Count, read again on every
                ' step.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
#End Region

End Class
