''' <summary>
''' Keeps vending location rows in a typed dataset owned by each list and hands them out as
''' VendingLocation objects wrapped around those rows. DBFind is the only member shown that reaches
''' the database: it registers filter and sort parameters on the global database object for the
''' chosen search, then loads matching rows into this list's dataset through the VendingLocations
''' adapter. FindByType, BuildList, Item, Add, Remove and the enumerator then work only on rows
''' already loaded in the local table. Enumeration has two modes: an unlocked one that reads the
''' table or the parent's filtered rows by position on every step, and a locked one that walks a
''' snapshot taken once with DataTable.Select using the current filter, sort and row state.
''' </summary>
Public Class VendingLocationList
    Inherits TableCollectionBase(Of VendingLocation)

    Public Sub New()
        MyBase.New()

        ' The field initializers for _ds and _table have already run after MyBase.New, so the
        ' table exists here; only the first auto-increment column found is changed, because of the
        ' Exit For.
        For Each oColumn As DataColumn In Me._ds.Tables(0).Columns
            If oColumn.AutoIncrement = True Then
                ' With seed and step both -1, rows created locally before any save are numbered
                ' -1, -2, -3 and so on.
                oColumn.AutoIncrementSeed = -1
                oColumn.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Hands this list's own dataset and table to the base-class fields, so base code works on
        ' the same objects this class fills and searches.
        Me._Baseds = Me._ds

        Me.Basetable = Me._table
    End Sub

    Public Function NewVendingLocation() As VendingLocation
        Return New VendingLocation(Me._ds)
    End Function

#Region "DBFind"
    Public Enum DBFindEnum
        ByVendingLocationID
        All
        ByVendingLocationIDList
        AllActive
        ByGUIDRef
        AllActiveOffsite
        AllActiveOnsite
        AllOffsite
        AllOnsite
        ShowWarehouseLocations
        ShowDriverLocations
    End Enum

    ''' <summary>
    ''' Each case only adds column tests and sort orders; the single query at the end runs through
    ''' the VendingLocations adapter and fills this list's dataset.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, DBFindType As DBFindEnum, Value As Object)

        Dim MyDatabase As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.VendingLocations.DataAdapter

        ' Clearing happens before any parameters are added, so when ClearRecords is true the list
        ' holds only the rows returned by this query.
        If ClearRecords = True Then Me.Clear()

        Select Case DBFindType

            Case DBFindEnum.ByVendingLocationID
                MyDatabase.AddSelectParameter("VendingLocationID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.ByVendingLocationIDList
                ' Value carries a set of IDs here; BuildList in this class produces a
                ' parenthesised ID list such as (-1,5,9).
                MyDatabase.AddSelectParameter("VendingLocationID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)

            Case DBFindEnum.ByGUIDRef
                MyDatabase.AddSelectParameter("GUIDReference", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.All
                ' NoTest entries filter nothing and only add ordering, so All returns every row
                ' sorted by IsActive and then by name.
                MyDatabase.AddSelectParameter("IsActive", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("LocationName", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.AllOffsite
                ' Offsite rows are those with IsOnsite False; after that, rows are sorted
                ' active-first, then by name, then by most recent edit.
                MyDatabase.AddSelectParameter("IsOnsite", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("IsActive", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                MyDatabase.AddSelectParameter("LocationName", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("LastEditDate", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
            Case DBFindEnum.AllOnsite
                MyDatabase.AddSelectParameter("IsOnsite", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("IsActive", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                MyDatabase.AddSelectParameter("LocationName", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("LastEditDate", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)

            Case DBFindEnum.AllActive
                MyDatabase.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("LocationName", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            ' A warehouse serves the offsite locations; at a facility the driver fills its onsite ones.
            Case DBFindEnum.AllActiveOffsite, DBFindEnum.ShowWarehouseLocations
                ' Both enum values share this query, so the warehouse view and AllActiveOffsite
                ' always return the same rows.
                MyDatabase.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("IsOnsite", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("LocationName", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.AllActiveOnsite, DBFindEnum.ShowDriverLocations
                MyDatabase.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("IsOnsite", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                MyDatabase.AddSelectParameter("LocationName", Nothing, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)

        End Select

        ' ClearRecords is passed on as well, so the select call is told whether the dataset was
        ' emptied first.
        MyDatabase.DBSelectQuery(ClearRecords, Me._ds, Adapter)

    End Function
#End Region

#Region "Find"
    Public Enum FindEnum
        ByVendingLocationID
        ByGUIDReference
    End Enum

    Public Function FindByType(FindType As FindEnum, value As Object) As VendingLocation

        Dim SearchRows() As clDatabase.dsVendingLocations.VendingLocationsRow

        Select Case FindType

            Case FindEnum.ByVendingLocationID
                ' The ID goes into the filter unquoted and the GUID in single quotes; for example,
                ' value 42 gives the expression VendingLocationID = 42.
                SearchRows = Me._table.Select(String.Format("VendingLocationID = {0}", value.ToString))

            Case FindEnum.ByGUIDReference
                SearchRows = Me._table.Select(String.Format("GUIDReference = '{0}'", value.ToString))

        End Select

        ' GetUpperBound(0) is the row count minus one: two matches give 1 and throw, no match
        ' gives -1 and returns Nothing, and exactly one match gives 0.
        If SearchRows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple VendingLocations found with the same identifier")
        If SearchRows.GetUpperBound(0) < 0 Then Return Nothing

        Return New VendingLocation(SearchRows(0))

    End Function
#End Region

    Public Enum BuildListEnum
        VendingLocationID
    End Enum

    ''' <summary>
    ''' Iterates with For Each over Me, so an active filter limits which IDs appear.
    ''' </summary>
    Public Function BuildList(ListType As BuildListEnum) As String
        Dim sbReturn As New System.Text.StringBuilder
        Dim sKeyValue As String

        ' The leading -1 keeps the list from being empty: an empty collection gives (-1), and IDs
        ' 5 and 9 give (-1,5,9).
        sbReturn.Append("(-1")
        For Each oRecord In Me
            sbReturn.Append(",")
            Select Case ListType

                Case BuildListEnum.VendingLocationID
                    sKeyValue = oRecord.VendingLocationID.ToString
                    sbReturn.Append(sKeyValue)

                Case Else
                    ' The comma has already been appended by the time an unknown list type is
                    ' reached and this exception is thrown.
                    Throw New NotImplementedException

            End Select
        Next
        sbReturn.Append(")")
        Return sbReturn.ToString
    End Function

#Region "Standard Functions"

#Region "Enumerators"
    Public Class VendingLocationEnumerator
        Implements IEnumerator(Of VendingLocation)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As VendingLocationList
        Private _Rows() As DataRow
        Private _IsLocked As Boolean

        ''' <summary>
        ''' The filter, sort and row-state arguments are used only when IsLocked is true; an
        ''' unlocked enumerator ignores them and reads the parent list live.
        ''' </summary>
        Public Sub New(table As clDatabase.dsVendingLocations.VendingLocationsDataTable, ParentList As VendingLocationList, filter As String, sort As String, IsLocked As Boolean, view As DataViewRowState)
            If IsLocked = True Then
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current() As VendingLocation Implements IEnumerator(Of VendingLocation).Current
            Get
                If _IsLocked = True Then
                    ' A new wrapper is built on every read of Current, and the wrapper's DataRow
                    ' is stored back into the snapshot slot, so a later read at the same position
                    ' uses that row.
                    Dim ReturnValue As New VendingLocation(_Rows(_iCurrentRow))
                    _Rows(_iCurrentRow) = ReturnValue.DataRow
                    Return ReturnValue

                Else
                    If _ParentList.IsFilterActive = True Then
                        Dim ReturnValue As New VendingLocation(_ParentList.FilteredRows(_iCurrentRow))
                        _ParentList.FilteredRows(_iCurrentRow) = ReturnValue.DataRow
                        Return ReturnValue
                    Else
                        ' In the unfiltered path the table row is indexed directly and nothing is
                        ' written back.
                        Return New VendingLocation(_ParentList._table.Rows(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        ''' <summary>
        ''' A locked enumerator stops at the snapshot length, so later changes to the table do not
        ''' alter its run; an unlocked one checks the parent's Count on every step, so rows added or
        ''' removed mid-loop shift the positions it reads.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _Rows.Length - 1 Then Return False
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

#Region "IDisposable Support"
        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' The enumerator holds nothing to release; Dispose only sets the flag.
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
        End Sub
#End Region
    End Class

    ''' <summary>
    ''' Lets the caller choose the row state for the snapshot, for example DataViewRowState.Added to
    ''' walk only rows that are new since the last accept.
    ''' </summary>
    Public Function GetLockedEnumeratorView(View As DataViewRowState) As IEnumerator(Of VendingLocation)
        Return New VendingLocationEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator(Of VendingLocation)
        Return New VendingLocationEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of VendingLocation)
        Return New VendingLocationEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

#End Region

#Region "Item"
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    Public Overloads Property Item(index As Integer) As VendingLocation
        Get
            ' The same index maps to a different row depending on the filter flag: a raw table
            ' position when it is off, a FilteredRows position when it is on.
            If Me._bFilterActive = False Then
                Return New VendingLocation(Me._table(index))
            Else
                Return New VendingLocation(Me.FilteredRows(index))
            End If
        End Get
        Set(value As VendingLocation)
            ' Items cannot be replaced by index; rows change through Add, Remove or the
            ' VendingLocation objects themselves.
            Throw New NotImplementedException
        End Set
    End Property
#End Region

#Region "Add/Remove"
    Public Overrides Sub Add(value As VendingLocation)
        ' The comparison is on the exact runtime type, so an instance of a class derived from
        ' VendingLocation is rejected.
        If value.GetType IsNot New VendingLocation().GetType Then Throw New ArgumentException("Bad data type")
        ' A row from another table is copied in with ImportRow, which keeps its values and row
        ' state; a row already in this table is left where it is.
        If value.DataRow.Table IsNot Me._table Then Me._table.ImportRow(value.DataRow)
    End Sub

    Public Overrides Sub Remove(value As Object)
        Me.Remove(DirectCast(value, VendingLocation))
    End Sub

    Public Overrides Function Remove(value As VendingLocation) As Boolean
        ' Matching is by VendingLocationID over the whole table, and the first match is taken out
        ' of the table rather than marked deleted.
        If Me._bFilterActive = True Then Throw New Exception("Remove attempted with filter active")
        For Each oRow As clDatabase.dsVendingLocations.VendingLocationsRow In Me._table.Rows
            If oRow.VendingLocationID = value.VendingLocationID Then
                Me._table.Rows.Remove(oRow)
                ' Returning straight away also ends the For Each before the removal can upset the
                ' ongoing iteration.
                Return True
            End If
        Next
        Return False
    End Function
#End Region

#End Region

#Region "Datasource Objects"
    ''' <summary>
    ''' Each list owns its own typed dataset, and _table points at its VendingLocations table.
    ''' </summary>
    Protected _ds As New clDatabase.dsVendingLocations()
    Protected _table As clDatabase.dsVendingLocations.VendingLocationsDataTable = Me._ds.VendingLocations
#End Region


End Class
