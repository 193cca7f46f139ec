' Wraps rows of a typed inventory-products dataset as objects, with a list class that loads,
' searches and walks those rows. InventoryProduct keeps a reference to one row and writes every
' setter straight into it, so the dataset that owns the row sees the change and later saves it
' through DBSave. InventoryProductList owns its dataset, and each Item or enumerator access builds
' a fresh InventoryProduct over the same row rather than keeping wrappers. The DBFind overloads
' add select parameters to the global Database object and then call DBSelectQuery with the list's
' dataset and adapter, so the parameter calls must come before the query they belong to. Onsite
' fund assignments are not stored in the row: they are read from a global cache or a query, and
' written with their own DBNew or DBUpdate calls.
Imports System.data.SqlClient
Imports clDatabase

Public Class InventoryProduct
    Inherits TableBase

    ''' <summary>
    ''' The row this object reads and writes. It is also assigned to _Baserow, so the base class
    ''' works on the same row.
    ''' </summary>
    Protected _row As dsInventoryProducts.InventoryProductsRow

    Private _Accounts As AccountList

    '   Called when creating a completely new row in the database
    Public Sub New()

        ' Builds a dataset that only this object references. NewPrep and NewPost bracket the row
        ' setup here, as in the other two constructors.
        NewPrep()

        Dim ds As New dsInventoryProducts

        NewData(ds)

        NewPost()

    End Sub

    '   Called when creating a new object instance in memory for a row that
    '   already exists in the database.  This is called from FoundRows() methods, etc.
    Public Sub New(ByRef row As dsInventoryProducts.InventoryProductsRow)
        NewPrep()

        ' Wraps the caller's row without copying it, so setters change the row held by the
        ' caller's table.
        _row = row
        _Baserow = _row

        NewPost()

    End Sub

    '   Called when creating a completely new row, but where it is going to be part of
    '   a dataset that will do an update to the database.
    Public Sub New(ByRef ds As dsInventoryProducts)
        NewPrep()

        ' The new row is added to the caller's dataset, so that dataset's update includes it.
        NewData(ds)

        NewPost()

    End Sub

    ''' <summary>
    ''' Creates a row and gives every exposed column except InventoryProductID a value before the
    ''' row joins the table. Without this, the typed getters would meet DBNull on a fresh row.
    ''' ReorderWeeks starts at 2, and the other numbers start at 0.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsInventoryProducts)

        _row = ds.InventoryProducts.NewInventoryProductsRow

        _Baserow = _row

        _row.ProductID = 0
        _row.InventoryID = 0
        _row.IsStocked = False
        _row.QtyOutOfStock = 0
        _row.QtyReorder = 0
        _row.IsQtyTracked = False
        _row.Vendor1ID = 0
        _row.Vendor2ID = 0
        _row.Vendor3ID = 0
        _row.Vendor4ID = 0
        _row.Vendor5ID = 0
        _row.StockLocation = 0
        _row.IsOnsiteItem = False
        _row.ReorderMethod = 0
        _row.ReorderWeeks = 2
        _row.LastCost = 0
        _row.PropertyGroupID = 0

        _row.BinLocation1 = ""
        _row.BinLocation2 = ""
        _row.BinLocation3 = ""
        _row.BinLocation4 = ""

        ' Until this call the row is detached. After it, the row is an added row in ds and will be
        ' inserted on save.
        ds.InventoryProducts.AddInventoryProductsRow(_row)

    End Sub

    ReadOnly Property InventoryProductID() As Integer
        Get
            Return _row.InventoryProductID
        End Get
    End Property

    Property ProductID() As Integer
        Get
            Return _row.ProductID
        End Get
        Set(ByVal Value As Integer)
            _row.ProductID = Value
        End Set
    End Property

    Property InventoryID() As Integer
        Get
            Return _row.InventoryID
        End Get
        Set(ByVal Value As Integer)
            _row.InventoryID = Value
        End Set
    End Property

    Public Enum GetMaxPossibleKitsOption
        NoSpecialOptions = 0
        ConsiderPreorders = 1
        ConsiderOpenInvoices = 2
    End Enum

    Property IsStocked() As Boolean
        Get
            Return _row.IsStocked
        End Get
        Set(ByVal Value As Boolean)
            _row.IsStocked = Value
        End Set
    End Property

    Property QtyOutofStock() As Integer
        Get
            Return (_row.QtyOutOfStock)
        End Get
        Set(ByVal Value As Integer)
            _row.QtyOutOfStock = Value
        End Set
    End Property

    Public Property QtyReorder As Integer
        Get
            Return (_row.QtyReorder)
        End Get
        Set(value As Integer)
            ' A negative quantity is clamped, not rejected: -5 is stored as 0.
            If value < 0 Then
                _row.QtyReorder = 0
            Else
                _row.QtyReorder = value
            End If
        End Set
    End Property


    Property LastCost As Integer
        Get
            Return _row.LastCost
        End Get
        Set(ByVal value As Integer)
            _row.LastCost = value
        End Set
    End Property

    Property IsOnsiteItem As Boolean
        Get
            Return _row.IsOnsiteItem
        End Get
        Set(ByVal Value As Boolean)
            _row.IsOnsiteItem = Value
        End Set
    End Property

    Property IsQtyTracked As Boolean
        Get
            Return _row.IsQtyTracked
        End Get
        Set(ByVal Value As Boolean)
            _row.IsQtyTracked = Value
        End Set
    End Property

    Property Vendor1ID As Integer
        Get
            Return (_row.Vendor1ID)
        End Get
        Set(ByVal Value As Integer)
            ' Zero, the NewData default, is accepted. A negative value throws before the row
            ' changes. Vendor2ID to Vendor5ID follow the same rule.
            If Value >= 0 Then
                _row.Vendor1ID = Value
            Else
                Throw New ArgumentException("VendorID cannot be negative.")
            End If
        End Set
    End Property

    Property Vendor2ID As Integer
        Get
            Return (_row.Vendor2ID)
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.Vendor2ID = Value
            Else
                Throw New ArgumentException("VendorID cannot be negative.")
            End If
        End Set
    End Property

    Property Vendor3ID As Integer
        Get
            Return (_row.Vendor3ID)
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.Vendor3ID = Value
            Else
                Throw New ArgumentException("VendorID cannot be negative.")
            End If
        End Set
    End Property

    Property Vendor4ID As Integer
        Get
            Return (_row.Vendor4ID)
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.Vendor4ID = Value
            Else
                Throw New ArgumentException("VendorID cannot be negative.")
            End If
        End Set
    End Property

    Property Vendor5ID As Integer
        Get
            Return (_row.Vendor5ID)
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.Vendor5ID = Value
            Else
                Throw New ArgumentException("VendorID cannot be negative.")
            End If
        End Set
    End Property

    Property StockLocation As Integer
        Get
            Return _row.StockLocation
        End Get
        Set(value As Integer)
            ' Unlike the vendor setters, a negative location is stored as 0 without an error.
            If value >= 0 Then
                _row.StockLocation = value
            Else
                _row.StockLocation = 0
            End If
        End Set
    End Property

    Public Enum ReorderMethodEnum
        Manual = 0
        Automatic = 1
    End Enum

    Public Property ReorderMethod As ReorderMethodEnum
        Get
            ' The stored integer is converted to the enum, so a value other than 0 or 1 comes back
            ' as an undeclared enum value.
            Return _row.ReorderMethod
        End Get
        Set(value As ReorderMethodEnum)
            _row.ReorderMethod = value
        End Set
    End Property

    ''' <summary>
    ''' Reorder by week  or a product
    ''' </summary>
    ''' <value>Weeks</value>
    ''' <returns>Weeks</returns>
    ''' <remarks>Each inventory may track its reorder and consumption based on an average number of weeks</remarks>
    Public Property ReorderWeeks As Double
        Get
            Return _row.ReorderWeeks
        End Get
        Set(value As Double)
            ' Zero is allowed. A negative value throws and leaves the row unchanged.
            If value >= 0 Then
                _row.ReorderWeeks = value
            Else
                Throw New ArgumentException("Reorder weeks cannot be negative.")
            End If
        End Set
    End Property

    Public Property PropertyGroupID As Integer
        Get
            Return _row.PropertyGroupID
        End Get
        Set(value As Integer)
            _row.PropertyGroupID = value
        End Set
    End Property

    Public Property BinLocation1 As String
        Get
            ' Reads are trimmed. Writes go through TruncateStringForDB with the row and column
            ' name, and the other three bin locations work the same way.
            Return _row.BinLocation1.Trim
        End Get
        Set(value As String)
            _row.BinLocation1 = TruncateStringForDB(_row, "BinLocation1", value)
        End Set
    End Property

    Public ReadOnly Property SortableBinLocation1 As String
        Get
            ' Numeric bins are left-padded with zeros to 50 characters so that string order
            ' matches numeric order. For example, "7" becomes 49 zeros followed by 7 and sorts
            ' before the padded "12". Non-numeric values are returned as stored, without trimming.
            If IsInteger(_row.BinLocation1) Then
                Return _row.BinLocation1.PadLeft(50, "0"c)
            Else
                Return _row.BinLocation1
            End If
        End Get
    End Property

    Public Property BinLocation2 As String
        Get
            Return _row.BinLocation2.Trim
        End Get
        Set(value As String)
            _row.BinLocation2 = TruncateStringForDB(_row, "BinLocation2", value)
        End Set
    End Property

    Public ReadOnly Property SortableBinLocation2 As String
        Get
            If IsInteger(_row.BinLocation2) Then
                Return _row.BinLocation2.PadLeft(50, "0"c)
            Else
                Return _row.BinLocation2
            End If
        End Get
    End Property

    Public Property BinLocation3 As String
        Get
            Return _row.BinLocation3.Trim
        End Get
        Set(value As String)
            _row.BinLocation3 = TruncateStringForDB(_row, "BinLocation3", value)
        End Set
    End Property

    Public ReadOnly Property SortableBinLocation3 As String
        Get
            If IsInteger(_row.BinLocation3) Then
                Return _row.BinLocation3.PadLeft(50, "0"c)
            Else
                Return _row.BinLocation3
            End If
        End Get
    End Property

    Public Property BinLocation4 As String
        Get
            Return _row.BinLocation4.Trim
        End Get
        Set(value As String)
            _row.BinLocation4 = TruncateStringForDB(_row, "BinLocation4", value)
        End Set
    End Property

    Public ReadOnly Property SortableBinLocation4 As String
        Get
            If IsInteger(_row.BinLocation4) Then
                Return _row.BinLocation4.PadLeft(50, "0"c)
            Else
                Return _row.BinLocation4
            End If
        End Get
    End Property

    Public ReadOnly Property DisplayBinLocation As String
        Get
            ' Uses the raw, untrimmed columns, and empty bins still get their separator: "A", "3",
            ' "", "" gives "A-3--".
            Return _row.BinLocation1 & "-" & _row.BinLocation2 & "-" & _row.BinLocation3 & "-" & _row.BinLocation4
        End Get
    End Property

    ''' <summary>
    ''' -1 means the fund has not been looked up yet. The value belongs to this wrapper only, so
    ''' wrappers made anew by the list each look it up again.
    ''' </summary>
    Private Property _OnsiteCommissaryFundID As Integer = -1

    Public Property OnsiteCommissaryFundID As Integer
        Get
            ' On first read, a missing assignment is cached as 0, so later reads on this wrapper
            ' do not query again.
            If _OnsiteCommissaryFundID < 0 Then
                Dim fund = GetFundAssignment()

                If fund Is Nothing Then
                    _OnsiteCommissaryFundID = 0
                Else
                    _OnsiteCommissaryFundID = fund.FundID
                End If
            End If

            Return _OnsiteCommissaryFundID
        End Get
        Set(value As Integer)
            ' The value is written to the fund assignment records at once, not to _row, so it does
            ' not wait for the product's own save.
            _OnsiteCommissaryFundID = value

            ' For a product that is not an onsite item, every fund assignment for this product is
            ' set to fund 0. The search is by InventoryProductID only, so this covers all
            ' facilities. The current facility's assignment then receives the new value below.
            If Not IsOnsiteItem Then
                Dim FundAssignments = New InventoryProductFundAssignmentList

                FundAssignments.DBFind(True, InventoryProductFundAssignmentList.DBFindEnum.ByInventoryProductID, InventoryProductID, 0)

                For Each item In FundAssignments
                    item.FundID = 0
                Next

                ' The update runs only when at least one assignment was found.
                If FundAssignments.Count > 0 Then
                    FundAssignments.DBUpdate()
                End If
            End If

            Dim fund = GetFundAssignment()

            If fund Is Nothing Then
                ' No assignment exists for the current facility, so one is created for it and
                ' inserted with DBNew.
                Dim newAssignment As New InventoryProductFundAssignment

                newAssignment.FundID = _OnsiteCommissaryFundID
                newAssignment.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
                newAssignment.InventoryProductID = InventoryProductID

                newAssignment.DBNew()
            Else
                ' An existing assignment is changed in place and saved with DBUpdate.
                fund.FundID = _OnsiteCommissaryFundID

                fund.DBUpdate()
            End If
        End Set
    End Property

    '   Can be overridden by child class
    Protected Overrides Sub Validate()
    End Sub

    ''' <summary>
    ''' Saves the given rows through the shared database's InventoryProducts adapter.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)

        '   Must override if there is an identitiy column to ensure that we get the key back out of the database

        MyBase.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.InventoryProducts.DataAdapter, rows)

    End Sub

    ''' <summary>
    ''' Without a global cache, queries by the current facility and this product and takes the first
    ''' match. With a cache, it asks the cache instead. Returns Nothing when neither finds an
    ''' assignment.
    ''' </summary>
    Private Function GetFundAssignment() As InventoryProductFundAssignment
        Dim fund As InventoryProductFundAssignment

        If Globals.GlobalSettings.InventoryProductFundAssignmentCache Is Nothing Then
            Dim fundAssignmentsList As New InventoryProductFundAssignmentList

            fundAssignmentsList.DBFind(True, InventoryProductFundAssignmentList.DBFindEnum.ByFacilityIDAndInventoryProductID,
                                       Globals.GlobalSettings.CurrentFacility.FacilityID, Me.InventoryProductID)

            If fundAssignmentsList.Count > 0 Then fund = fundAssignmentsList(0)
        Else
            fund = Globals.GlobalSettings.InventoryProductFundAssignmentCache.Find(Globals.GlobalSettings.CurrentFacility.FacilityID, Me.InventoryProductID)
        End If

        Return fund
    End Function

    Protected Overrides Sub DBNewPost()
        '   Reloads InventoryLocationList, since when a new inventory item is created, it automatically creates a new inventorylocation
        Globals.GlobalSettings.LoadInventoryLocations()
    End Sub

End Class

''' <summary>
''' Holds a private dataset of product rows and exposes them as InventoryProduct wrappers. Searches
''' run either over the rows already loaded (Find) or against the database (DBFind).
''' </summary>
Public Class InventoryProductList
    Inherits TableCollectionBase(Of InventoryProduct)

    Public Enum FindEnum
        ByProductID = 1
        ByInventoryID = 2
    End Enum

    Public Enum MultiFindEnum
        ByProductIDAndInventoryID = 100
    End Enum

    Protected _ds As New dsInventoryProducts
    ''' <summary>
    ''' The dataset's single product table. Find, Item, Remove and the enumerators all work on it
    ''' directly.
    ''' </summary>
    Protected _table As dsInventoryProducts.InventoryProductsDataTable = _ds.InventoryProducts

    Sub New()
        Dim col As DataColumn

        ' Only the first auto-increment column is changed. With seed and step set to -1, rows
        ' added in memory get -1, -2, -3 and so on, which stay apart from zero or positive keys.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewInventoryProduct() As InventoryProduct
        ' The new row is placed in this list's dataset at once, because NewData adds it to the
        ' table.
        Return (New InventoryProduct(_ds))
    End Function

    ''' <summary>
    ''' Searches only rows already in memory, by building a filter expression from Value.ToString.
    ''' GetUpperBound gives -1 for no rows, 0 for one row and 1 or more for several. So no match
    ''' returns Nothing, one match returns a wrapper, and several matches throw.
    ''' </summary>
    Function Find(ByVal Type As FindEnum, ByVal Value As Object) As InventoryProduct
        Dim rows() As dsInventoryProducts.InventoryProductsRow

        Select Case Type
            Case FindEnum.ByProductID
                rows = _table.Select("ProductID = " & Value.ToString)
            Case FindEnum.ByInventoryID
                rows = _table.Select("InventoryID = " & Value.ToString)
        End Select

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple InventoryProducts found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New InventoryProduct(rows(0))
        End If

    End Function

    ''' <summary>
    ''' Both conditions are joined with AND, and the same match-count rule as the single-value Find
    ''' applies.
    ''' </summary>
    Function Find(ByVal Type As MultiFindEnum, ByVal Value As Object, Value2 As Object) As InventoryProduct
        Dim rows() As dsInventoryProducts.InventoryProductsRow

        Select Case Type
            Case MultiFindEnum.ByProductIDAndInventoryID
                rows = _table.Select("ProductID = " & Value.ToString & " AND InventoryID = " & Value2.ToString)
        End Select

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple InventoryProducts found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New InventoryProduct(rows(0))
        End If

    End Function

    ''' <summary>
    ''' ByInventoryAndProductID and ByInventoryIDAndProductIDInList are handled only by the
    ''' two-value DBFind. The single-value overload has no case for them.
    ''' </summary>
    Enum DBFindEnum
        All
        ByProductID
        ByInventoryID
        AllByPropertyGroupID
        ByInventoryAndProductID
        ByInventoryIDAndProductIDInList
        ByActiveProductsSoldByPriceListID
        ByInventoryIDInList
    End Enum

    'inventoryId, productId
    Enum MultiParameterDBFindEnum
        ByInventoryAndProductIDs
    End Enum

    ''' <summary>
    ''' For ByInventoryAndProductID, Value1 is the InventoryID and Value2 the ProductID. For
    ''' ByInventoryIDAndProductIDInList, Value1 is the ProductID list and Value2 the InventoryID.
    ''' Every other type is forwarded with Value1 only, and Value2 is ignored.
    ''' </summary>
    Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.InventoryProducts.DataAdapter

        '   Ensure we always start at the beginning
        If ClearRecords Then Clear()

        ' Resets the base class's current-row position, whatever ClearRecords is.
        _iCurrentRow = 0

        Select Case type
            Case DBFindEnum.ByInventoryAndProductID
                db.AddSelectParameter("InventoryID", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ProductID", Value2, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByInventoryIDAndProductIDInList
                db.AddSelectParameter("ProductID", Value1, SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("InventoryID", Value2, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case Else
                DBFind(ClearRecords, type, Value1)
        End Select
    End Sub

    ''' <summary>
    ''' Each case runs one query into _ds. The two types needing two values match no case here, so
    ''' they load nothing, although the list is still cleared if ClearRecords is set.
    ''' </summary>
    Sub DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.InventoryProducts.DataAdapter

        '   Ensure we always start at the beginning
        If ClearRecords Then Clear()

        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.All
                ' The condition InventoryProductID >= 0 has no specific filter value and matches
                ' rows whose key is zero or more.
                db.DBSelectQuery(ClearRecords, _ds, da, "InventoryProductID", 0, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
            Case DBFindEnum.ByProductID
                db.DBSelectQuery(ClearRecords, _ds, da, "ProductID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByInventoryID
                db.DBSelectQuery(ClearRecords, _ds, da, "InventoryID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByInventoryIDInList
                db.DBSelectQuery(ClearRecords, _ds, da, "InventoryID", Value, SearchParameter.ParamTestEnum.InList)
            Case DBFindEnum.AllByPropertyGroupID
                db.AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByActiveProductsSoldByPriceListID
                ' The price list ID is placed inside the SQL text, but only after conversion to a
                ' number: Val reads leading digits, so "12abc" gives 12 and "abc" gives 0. The
                ' condition selects products that have a pricing row for that list where IsActive
                ' or IsActiveWeb is set. The 0 passed is only a placeholder for the passthrough
                ' parameter.
                db.AddSelectParameter(" InventoryProducts.ProductID IN (Select ProductID FROM ProductPricing WHERE PriceListID = " & CLng(Val(CStr(Value))) & " AND (IsActive = 1 or IsActiveWeb = 1))", 0, SearchParameter.ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Sub

    Sub DBFind(ByVal ClearRecords As Boolean, ByVal Type As MultiParameterDBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)

        Select Case Type
            Case MultiParameterDBFindEnum.ByInventoryAndProductIDs
                ' The InventoryID parameter is added first, so the ByProductID query run next is
                ' meant to include it alongside the ProductID condition.
                Globals.GlobalSettings.Database.AddSelectParameter("InventoryID", Value1, SearchParameter.ParamTestEnum.Equal)
                DBFind(ClearRecords, DBFindEnum.ByProductID, Value2)
            Case Else
                ' ByInventoryAndProductIDs is the only member of this enum, so this branch is
                ' reached only by an undeclared value.
                Throw New Exception("Unhandled multiple parameter query")
        End Select

    End Sub

    ''' <summary>
    ''' Starts with -1 so the list is never empty. Products 5 and 9 give "(-1,5,9)", and an empty
    ''' list gives "(-1)". It walks the list through GetEnumerator, so an active filter limits which
    ''' products appear.
    ''' </summary>
    Public Function BuildProductIDList() As String
        Dim str As String = "(-1"

        For Each item As InventoryProduct In Me
            str += "," & item.ProductID
        Next

        str += ")"

        Return str

    End Function

    'Iterator Functions
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Default Public Property Item(ByVal index As Integer) As InventoryProduct
        Get
            ' Every call returns a new wrapper over the same row. When a filter is active, index
            ' counts filtered rows, not table rows.
            If Not _bFilterActive Then
                Dim row = _table.Item(index)
                Return New InventoryProduct(row)
            Else
                Return New InventoryProduct(FilteredRows.Item(index))
            End If
        End Get
        Set(Value As InventoryProduct)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As InventoryProduct)

        ' A value of Nothing fails this TypeOf test and throws "Bad data type".
        If TypeOf value Is InventoryProduct Then
            ' A row of another table is copied in; a row of this list's table is already in it.
            If value.DataRow.RowState = DataRowState.Detached Then
                ' The detached row itself joins this table, so later edits through value change
                ' the list's row.
                _table.AddInventoryProductsRow(value.DataRow)
            ElseIf value.DataRow.Table IsNot _table Then
                ' ImportRow copies the values and row state. Later edits through value reach only
                ' the row in the other table.
                _table.ImportRow(value.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' A value that is not an InventoryProduct fails the cast and throws.
        Remove(CType(value, InventoryProduct))
    End Sub

    ''' <summary>
    ''' Matches by InventoryProductID and returns right after removing, so the row collection is not
    ''' enumerated again after it changes. Rows.Remove takes the row out rather than marking it
    ''' deleted, so an adapter update sends no delete for it. With no match, the function ends and
    ''' returns False.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As InventoryProduct) As Boolean
        Dim row As dsInventoryProducts.InventoryProductsRow

        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            For Each row In _table.Rows
                If row.InventoryProductID = value.InventoryProductID Then
                    _table.Rows.Remove(row)
                    Return True
                End If
            Next
        End If

    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of InventoryProduct)
        ' Live enumerator: it reads the list by index on each step and follows the parent's
        ' current filter and row order.
        Return New InventoryProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of InventoryProduct)
        ' Locked enumerator: it takes a snapshot of the rows matching the current filter and sort
        ' when created, so later changes to the table are not seen.
        Return New InventoryProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class InventoryProductsEnumerator
        Implements IEnumerator(Of InventoryProduct)

        ''' <summary>
        ''' Starts before the first row, because MoveNext increments before Current is read.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As InventoryProductList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
            '   Not implemented
        End Sub

        Sub New(ByVal table As dsInventoryProducts.InventoryProductsDataTable, ByVal ParentList As InventoryProductList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)

            If IsLocked Then
                ' Only a locked enumerator copies rows, with CurrentRows excluding deleted ones. A
                ' live enumerator keeps _IsLocked False and ignores filter and sort.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList

        End Sub

        ReadOnly Property Current As InventoryProduct Implements IEnumerator(Of InventoryProduct).Current
            Get
                '   NOTE:  If you change, must change MoveNext as well
                If _IsLocked Then
                    Return New InventoryProduct(_rows(_iCurrentRow))
                Else
                    ' Reads through the parent at each access, so Current shows whatever row now
                    ' sits at that index.
                    If _ParentList.IsFilterActive Then
                        Return New InventoryProduct(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New InventoryProduct(_ParentList._table.Item(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The bound is the parent's Count, read again on every step, so rows added during
                ' a live walk are reached.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If

        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            ' Back before the first row. A locked enumerator keeps its original snapshot and does
            ' not take a new one.
            _iCurrentRow = -1
        End Sub

        Private ReadOnly Property IEnumerator_Current As Object Implements IEnumerator.Current
            Get
                ' The non-generic Current returns the same wrapper as the generic one.
                Return Me.Current
            End Get
        End Property

    End Class

End Class
