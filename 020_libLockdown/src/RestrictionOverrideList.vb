' Keeps a collection of RestrictionOverride wrappers over one private typed dataset. DBFind loads
' rows from the database into it, and the list then finds, removes and enumerates them in memory.
' Items are built on demand: each indexer or enumerator access wraps the underlying row in a new
' object, reading from FilteredRows when a filter is active and from the table otherwise. Each
' DBFind call runs Clear and resets the current row index before querying. The list's
' auto-increment column counts down from -1, so locally created rows get negative IDs, outside the
' positive range the All query selects.
Option Explicit On
Option Strict On
Option Compare Binary

Public Class RestrictionOverrideList
    Inherits TableCollectionBase(Of RestrictionOverride)

    Protected _ds As New clDatabase.dsRestrictionOverrides
    Protected _table As clDatabase.dsRestrictionOverrides.RestrictionOverridesDataTable = _ds.RestrictionOverrides

    Public Sub New()
        Dim col As DataColumn

        ' Only the first auto-increment column is changed before the loop exits; with seed and
        ' step of -1, new rows are numbered -1, -2, -3 and so on.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base class gets the same dataset and table, so its shared operations work on this
        ' list's rows.
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewRestrictionOverride() As RestrictionOverride
        ' The returned item's row has already been added to this list's table by NewData, so it
        ' needs no Add call; Add would offer the table a row it already holds, which DataTable
        ' refuses.
        Return New RestrictionOverride(_ds)
    End Function

#Region "Database calls"

    Public Enum DBFindEnum
        ByRestrictionOverrideID

        All

        ByOverrideAndOverriddenRestrictionIDs
        ByRestrictionIDList
    End Enum

    ''' <summary>
    ''' Value is one ID for ByRestrictionOverrideID, is ignored for All, and is a list of IDs for
    ''' ByRestrictionIDList. Results are loaded into _ds rather than returned, and the function
    ''' itself returns Nothing.
    ''' </summary>
    Public Overloads Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object

        With Globals.GlobalSettings.Database
            Dim adapter As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.RestrictionOverrides.DataAdapter
            Clear()
            _iCurrentRow = 0

            Select Case Type
                Case DBFindEnum.ByRestrictionOverrideID
                    .DBSelectQuery(True, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter), "RestrictionOverrideID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.All
                    ' All is expressed as ID greater than zero, so rows with zero or negative IDs
                    ' are not fetched.
                    .DBSelectQuery(True, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter), "RestrictionOverrideID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
                Case DBFindEnum.ByRestrictionIDList
                    ' We want all rows where either of these IDs is among the values provided.
                    .AddSelectGroup(0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("OverrideRestrictionID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectParameter("OverriddenRestrictionID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .DBSelectQuery(True, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
                Case Else
                    Throw New Exception("Unhandled Single Parameter RestrictionOverride Query")
            End Select
        End With
    End Function

    ''' <summary>
    ''' Value1 is matched against OverrideRestrictionID and Value2 against OverriddenRestrictionID,
    ''' both by equality. Any other type throws after Clear has already run, leaving the list empty.
    ''' </summary>
    Public Overloads Function DBFind(ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object
        With Globals.GlobalSettings.Database
            Dim adapter As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.RestrictionOverrides.DataAdapter
            Clear()
            _iCurrentRow = 0

            Select Case Type
                Case DBFindEnum.ByOverrideAndOverriddenRestrictionIDs
                    .AddSelectParameter("OverrideRestrictionID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("OverriddenRestrictionID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Case Else
                    Throw New Exception("Unhandled multi parameter RestrictionOverride Query")
            End Select

            ' The query runs after the Select so the parameters added above apply to it.
            .DBSelectQuery(True, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
        End With
    End Function


#End Region

    Public Enum FindEnum
        ByRestrictionOverrideID = 1
    End Enum


    ''' <summary>
    ''' Searches only rows already loaded into _table, not the database; Value is pasted into the
    ''' filter text, so 5 gives "RestrictionOverrideID = 5".
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As RestrictionOverride
        Dim rows() As clDatabase.dsRestrictionOverrides.RestrictionOverridesRow = Nothing

        Select Case Type
            Case FindEnum.ByRestrictionOverrideID
                rows = CType(_table.Select("RestrictionOverrideID = " & Value.ToString), clDatabase.dsRestrictionOverrides.RestrictionOverridesRow())
        End Select

        ' GetUpperBound(0) is the row count minus one: no match gives -1 and returns Nothing, one
        ' match gives 0 and is wrapped, and two or more give above 0 and throw.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restriction overrides found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing ' No Overrides found
        Else
            Return New RestrictionOverride(rows(0))
        End If
    End Function

    ''' <summary>
    ''' Routes the base class's untyped access through the typed indexer, so filter state is
    ''' respected there too.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read returns a new wrapper, so two reads of one index give different objects over the
    ''' same row; setting always throws.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As RestrictionOverride
        Get
            If Not _bFilterActive Then
                ' Returning from the unfiltered table
                Return New RestrictionOverride(_table(index))
            Else
                ' Returning from filtered rows
                With FilteredRows
                    Return New RestrictionOverride(DirectCast(.Item(index), clDatabase.dsRestrictionOverrides.RestrictionOverridesRow))
                End With
            End If
        End Get
        Set(ByVal Value As RestrictionOverride)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As RestrictionOverride)
        ' The exact type is compared, so subclasses of RestrictionOverride are refused as well as
        ' unrelated types.
        If value.GetType Is GetType(RestrictionOverride) Then
            _table.AddRestrictionOverridesRow(DirectCast(value.DataRow, clDatabase.dsRestrictionOverrides.RestrictionOverridesRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' CType fails for any value that is not a RestrictionOverride, before the typed overload
        ' runs.
        Remove(CType(value, RestrictionOverride))
    End Sub

    ''' <summary>
    ''' Matches by RestrictionOverrideID rather than by object and removes every row with that ID.
    ''' Walking backwards keeps the indexes of rows not yet visited valid after each removal.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As RestrictionOverride) As Boolean
        Dim row As clDatabase.dsRestrictionOverrides.RestrictionOverridesRow
        Dim removed As Boolean = False

        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            For i As Integer = _table.Rows.Count - 1 To 0 Step -1
                row = DirectCast(_table.Rows(i), clDatabase.dsRestrictionOverrides.RestrictionOverridesRow)
                If row.RestrictionOverrideID = value.RestrictionOverrideID Then
                    _table.Rows.Remove(row)
                    removed = True
                End If
            Next

        End If

        Return removed
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of RestrictionOverride)
        ' Unlocked: each MoveNext and Current reads the list live, so rows added or removed during
        ' the walk change what it visits.
        Return New RestrictionOverrideEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of RestrictionOverride)
        ' Locked: the matching rows are copied into a list when the enumerator is created, so
        ' later table changes do not alter which rows it walks.
        Return New RestrictionOverrideEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As Collections.IEnumerator
        ' View picks which row states the snapshot includes, for example deleted rows alongside
        ' current ones.
        Return New RestrictionOverrideEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function


    Public Class RestrictionOverrideEnumerator
        Implements System.Collections.Generic.IEnumerator(Of RestrictionOverride)

        ''' <summary>
        ''' Starting at -1 makes the first MoveNext land on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As RestrictionOverrideList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
            'noop
        End Sub

        Public Sub New(ByVal table As clDatabase.dsRestrictionOverrides.RestrictionOverridesDataTable, ByVal ParentList As RestrictionOverrideList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            ' _rows is filled only when locked; an unlocked enumerator leaves it Nothing and
            ' ignores filter, sort and View.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub


        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As RestrictionOverride Implements System.Collections.Generic.IEnumerator(Of RestrictionOverride).Current
            Get
                With _rows
                    If _IsLocked Then
                        Return New RestrictionOverride(CType(.Item(_iCurrentRow), clDatabase.dsRestrictionOverrides.RestrictionOverridesRow))
                    Else
                        ' The filter is rechecked on every read, matching the list's indexer, so
                        ' toggling it mid-walk switches the source rows.
                        If _ParentList.IsFilterActive Then
                            Return New RestrictionOverride(CType(_ParentList.FilteredRows.Item(_iCurrentRow), clDatabase.dsRestrictionOverrides.RestrictionOverridesRow))
                        Else
                            Return New RestrictionOverride(_ParentList._table(_iCurrentRow))
                        End If
                    End If
                End With
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' With a parent Count of 3, MoveNext returns True for indexes 0, 1 and 2 and False
                ' at 3.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Only the position is reset; a locked snapshot is not taken again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
End Class
