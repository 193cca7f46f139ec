' Wraps product group records as objects and gives a collection that loads, searches and
' enumerates them. Each ProductGroup wraps one typed row and also hands that row to its base class
' through _Baserow, so reads and writes go straight to the row. ProductGroupList owns one dataset
' and its table, and every ProductGroup it returns is a new wrapper over a row already in that
' table. A list is filled by DBFind, new groups come from NewProductGroup so their rows land in
' the list's table, and searches and enumeration read the table or the base class's filtered rows.
Imports clDatabase
Imports clDatabase.dsProductGroups
Imports libLockdown.modMisc
Imports System.Text.RegularExpressions

Public Class ProductGroup
    Inherits TableBase

    ''' <summary>
    ''' The typed row that backs every property. It is set by the constructors and shared with the
    ''' base class as _Baserow.
    ''' </summary>
    Protected _row As dsProductGroups.ProductGroupsRow

    ''' <summary>
    ''' This new procedure is for a brand new object
    ''' </summary>
    Public Sub New()

        '----------
        NewPrep()
        '----------

        Dim ds As New dsProductGroups
        ' Builds a default row and adds it to this private dataset, which no list sees.
        NewData(ds)

        '-----------
        NewPost()
        '-----------
    End Sub

    ''' <summary>
    ''' This new procedure is for an object that is being initialized from the database.  
    ''' </summary>
    Public Sub New(ByRef row As dsProductGroups.ProductGroupsRow)

        '----------
        NewPrep()
        '----------

        _row = row
        ' The wrapped row is the caller's row itself, so property writes change the row the caller
        ' holds.
        _Baserow = _row

        '-----------
        NewPost()
        '-----------
    End Sub

    ''' <summary>
    ''' This new procedure is for a new object being added to a DataSet
    ''' </summary>
    Public Sub New(ByRef ds As dsProductGroups)

        '----------
        NewPrep()
        '----------

        NewData(ds)

        '-----------
        NewPost()
        '-----------
    End Sub

#Region "Define data properties"
    ''' <summary>
    ''' Both _row and _Baserow point at the new row before it is added, so the object is usable
    ''' right after construction. With MinItemCode and MaxItemCode both 0, a new group matches only
    ''' item code 0 in GetGroupForItem until its range is set.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsProductGroups)

        _row = ds.ProductGroups.NewProductGroupsRow
        _Baserow = _row

        _row.Name = "Unknown"
        _row.GroupCode = 0
        _row.PrintPriority = 1
        _row.OrderPriority = 1
        _row.MinItemCode = 0
        _row.MaxItemCode = 0
        _row.SitePurchaseLimit = -1

        ds.ProductGroups.AddProductGroupsRow(_row)

    End Sub

    Public ReadOnly Property GroupID() As Integer
        Get
            Return _row.GroupID
        End Get
    End Property

    Public Property GroupCode() As Integer
        Get
            Return _row.GroupCode
        End Get
        Set(ByVal value As Integer)
            _row.GroupCode = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _row.Name
        End Get

        Set(ByVal value As String)
            _row.Name = modMisc.TruncateStringForDB(_row, "Name", value, False)
        End Set
    End Property

    Public Property PrintPriority() As Integer
        Get
            Return _row.PrintPriority
        End Get
        Set(ByVal value As Integer)
            _row.PrintPriority = value
        End Set
    End Property

    Public Property OrderPriority() As Integer
        Get
            Return _row.OrderPriority
        End Get
        Set(ByVal value As Integer)
            _row.OrderPriority = value
        End Set
    End Property

    Public Property MinItemCode() As Integer
        Get
            Return _row.MinItemCode
        End Get
        Set(ByVal value As Integer)
            _row.MinItemCode = value
        End Set
    End Property

    Public Property MaxItemCode() As Integer
        Get
            Return _row.MaxItemCode
        End Get
        Set(ByVal value As Integer)
            _row.MaxItemCode = value
        End Set
    End Property

    Public Property SitePurchaseLimit() As Integer
        Get
            Return _row.SitePurchaseLimit
        End Get
        Set(ByVal value As Integer)
            _row.SitePurchaseLimit = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Rejects only an empty name. A name of "Unknown" from NewData passes.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.Name.Length < 1 Then Throw New ArgumentException("Name must be specified.")
    End Sub

    ''' <summary>
    ''' Hands the given rows and the ProductGroups adapter to the base class's shared save routine.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.ProductGroups.DataAdapter, rows)
    End Sub

End Class

Public Class ProductGroupList
    Inherits TableCollectionBase(Of ProductGroup)

    ''' <summary>
    ''' _table is taken from _ds in its initializer, and field initializers run before the
    ''' constructor body, so both are ready when the constructor seeds the key column.
    ''' </summary>
    Protected _ds As New dsProductGroups
    Protected _table As dsProductGroups.ProductGroupsDataTable = _ds.ProductGroups

    Public Sub New()
        'Find the column marked as auto-increment,
        'And set its seed value so that we can assign temporary primary
        'keys to new records (Primary keys are not set by the database
        'for a disconnected dataset we've written)
        Dim col As DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                ' With seed -1 and step -1, the first new row gets GroupID -1, the next -2, and so
                ' on.
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                ' Only the first auto-increment column of the first table is reseeded.
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewProductGroup() As ProductGroup
        ' The row is created inside this list's dataset, so it gets a temporary negative GroupID
        ' and shows up in later searches and enumeration.
        Return New ProductGroup(_ds)
    End Function

    Public Enum DBFindEnum
        All = 0
    End Enum

    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Dim db As Database = GlobalSettings.Database
        Dim table As IDbDataAdapter = GlobalSettings.Database.TableAdapters.ProductGroups.DataAdapter

        ' Empties the list and rewinds the base row position before reloading, so a repeated call
        ' replaces the contents rather than adding to them.
        Clear()
        _iCurrentRow = 0

        Select Case Type

            Case DBFindEnum.All
                ' All is the only search, Value is not used, and the function always returns
                ' Nothing. PrintPriority is named with no test, so every group loads (new groups
                ' start at priority 1).
                db.DBSelectQuery(True, _ds, table, "PrintPriority", "0", SearchParameter.ParamTestEnum.NoTest)

        End Select

        Return Nothing
    End Function

    ''' <summary>
    ''' Scans in enumeration order and returns the first group whose inclusive range holds the code,
    ''' or Nothing if none does. For example, with groups 100–199 and 150–250, item 150 returns the
    ''' first group and item 200 returns the second. If a filter is active, only filtered groups are
    ''' checked.
    ''' </summary>
    Public Function GetGroupForItem(ItemCode As Long) As ProductGroup

        For Each group In Me
            If ItemCode >= group.MinItemCode And ItemCode <= group.MaxItemCode Then
                Return group
            End If
        Next

        Return Nothing

    End Function

    Public Enum FindEnum
        ByGroupID = 1
        ByGroupCode = 2
        ByGroupName = 3
    End Enum

    ''' <summary>
    ''' Searches the whole table with a DataTable.Select expression, ignoring any active filter. For
    ''' names, single quotes are doubled so that O'Brien becomes 'O''Brien'.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As ProductGroup
        Dim rows() As dsProductGroups.ProductGroupsRow

        Select Case Type
            Case FindEnum.ByGroupID
                rows = _table.Select("GroupID = " & Value.ToString)
            Case FindEnum.ByGroupCode
                rows = _table.Select("GroupCode = " & Value.ToString)
            Case FindEnum.ByGroupName
                rows = _table.Select("Name = '" & Value.ToString.Replace("'", "''") & "'")
        End Select

        ' GetUpperBound is one less than the row count: with two matches it is 1, so the method
        ' throws; with none it is -1, so it returns Nothing; with exactly one it is 0, and that
        ' row is wrapped.
        If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple products found with the same identifier.")
        If rows.GetUpperBound(0) < 0 Then Return Nothing

        Dim prdct As New ProductGroup(rows(0))
        Return prdct
    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a fresh wrapper over the same row, so edits made through any returned
    ''' object land in the shared table. The index counts filtered rows when a filter is active and
    ''' table rows otherwise.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As ProductGroup

        Get
            If _bFilterActive = False Then
                Dim row As dsProductGroups.ProductGroupsRow = _table(index)
                Return New ProductGroup(row)
            Else
                With FilteredRows
                    Dim row As dsProductGroups.ProductGroupsRow = .Item(index)
                    Dim trx As New ProductGroup(row)
                    .Item(index) = row
                    Return trx
                End With
            End If

        End Get

        Set(ByVal Value As ProductGroup)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set

    End Property

    Public Overloads Overrides Sub Add(ByVal value As ProductGroup)
        ' The check is on the exact type, so an instance of a class derived from ProductGroup is
        ' rejected.
        If value.GetType Is GetType(ProductGroup) Then
            _table.AddProductGroupsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' Anything that is not a ProductGroup fails in the cast before any lookup.
        Remove(CType(value, ProductGroup))
    End Sub

    Public Overloads Overrides Function Remove(ByVal value As ProductGroup) As Boolean
        Dim row As dsProductGroups.ProductGroupsRow
        Dim b As Boolean

        ' Matching is done against the whole table, so removal is refused while a filter is
        ' showing a subset.
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each row In _table.Rows
            If row.GroupID = value.GroupID Then
                ' Rows.Remove takes the row out of the table rather than marking it deleted.
                ' Leaving the loop at once avoids going on through a collection that has just
                ' changed.
                _table.Rows.Remove(row)
                b = True
                Exit For
            End If
        Next
        Return b
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ProductGroup)
        ' With a non-locked enumerator, the filter and sort passed in are not used. Rows are read
        ' live from the list on each Current.
        Return New ProductGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ProductGroup)
        ' A locked enumerator takes a snapshot of rows matching the current filter and sort when
        ' it is created, so later table changes do not move its positions.
        Return New ProductGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class ProductGroupsEnumerator
        Implements IEnumerator(Of ProductGroup)

        ' Enumerators are positioned before the first element
        ' until the first MoveNext() call.
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As ProductGroupList
        Dim _rows As List(Of DataRow)
        ''' <summary>
        ''' Stays False unless the constructor is told to lock.
        ''' </summary>
        Dim _IsLocked As Boolean

        ''' <summary>
        ''' Nothing is held that needs releasing.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsProductGroups.ProductGroupsDataTable, ByVal ParentList As ProductGroupList, filter As String, sort As String, Optional IsLocked As Boolean = False)
            If IsLocked Then
                ' The snapshot is built only when locked. An unlocked enumerator leaves _rows
                ' empty and relies on the parent list instead.
                _rows = New List(Of DataRow)(table.Select(filter, sort))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Reads at the position set by MoveNext. Before the first MoveNext, or after Reset, the
        ''' index is -1 and no row can be read.
        ''' </summary>
        Public ReadOnly Property Current() As ProductGroup Implements System.Collections.Generic.IEnumerator(Of ProductGroup).Current
            Get
                If _IsLocked Then
                    With _rows
                        Dim row As dsProductGroups.ProductGroupsRow = .Item(_iCurrentRow)
                        Dim tx As New ProductGroup(row)
                        .Item(_iCurrentRow) = row
                        Return tx
                    End With
                Else
                    ' The filter state is checked on every read, so turning a filter on or off
                    ' during enumeration changes which rows later positions refer to.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Dim row As dsProductGroups.ProductGroupsRow = .Item(_iCurrentRow)
                            Dim tx As New ProductGroup(row)
                            .Item(_iCurrentRow) = row
                            Return tx
                        End With
                    Else
                        Dim row As dsProductGroups.ProductGroupsRow = _ParentList._table(_iCurrentRow)
                        Return New ProductGroup(row)
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' Moves first and then checks the bound. Over three rows, positions 0, 1 and 2 return
            ' True and position 3 returns False.
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                End If
            Else
                ' For an unlocked enumerator the bound is the parent's live Count, so rows added
                ' or removed while enumerating change where the walk stops.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                End If

            End If
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

End Class
