' Holds EntitySet objects in a list backed by one typed EntitySets dataset that the list owns.
' DBFind fills that dataset from the database, and Find looks up a single loaded set by ID. The
' indexer and enumerators wrap rows in new EntitySet objects on each access, so changes go
' straight into the shared rows. New sets are created inside the dataset through NewEntitySet.
' Removal takes rows out of the table and is refused while a filter is active.
Imports clDatabase
Imports clDatabase.RegistryFunctions


Public Class EntitySetList
    Inherits TableCollectionBase(Of EntitySet)

    Protected _ds As dsEntitySets
    Protected _table As dsEntitySets.EntitySetsDataTable

    ''' <summary>
    ''' Makes the first auto-increment column count down from -1, so sets created before saving get
    ''' -1, then -2, keeping local IDs apart from positive database IDs.
    ''' </summary>
    Public Sub New()
        _ds = New dsEntitySets
        _table = _ds.EntitySets

        Dim cColumn As DataColumn

        For Each cColumn In _ds.Tables(0).Columns
            If cColumn.AutoIncrement Then
                cColumn.AutoIncrementSeed = -1
                cColumn.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub
    ''' <summary>
    ''' The returned set's row is already in this list's table, so no Add is needed.
    ''' </summary>
    Public Function NewEntitySet() As EntitySet
        Return New EntitySet(_ds)
    End Function
    Enum DBFindEnum
        All = 1
        ByID = 2
    End Enum
    ''' <summary>
    ''' Every call empties the list first. ByID compares EntitySetID with Value for equality; All
    ''' asks for EntitySetID greater than 0, which covers every set with a positive ID.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.EntitySets.DataAdapter

        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, da, "EntitySetID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                db.DBSelectQuery(True, _ds, da, "EntitySetID", "0", SearchParameter.ParamTestEnum.GreaterThan)
        End Select
    End Function
    ''' <summary>
    ''' Searches only rows already loaded into the table, not the database. GetUpperBound(0) is one
    ''' less than the match count: no match gives -1 and Nothing, one match gives 0 and a wrapper
    ''' over it, and two or more give 1 or above and an exception.
    ''' </summary>
    Public Overloads Function Find(ByVal EntitySetID As Integer) As EntitySet
        Dim rows() As dsEntitySets.EntitySetsRow

        rows = _table.Select("EntitySetID = " & EntitySetID.ToString)

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple EntitySets found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New EntitySet(rows(0))
        End If
    End Function
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Wraps the row at index in a new EntitySet each time; under an active filter the index runs
    ''' over FilteredRows instead of the full table.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As EntitySet
        Get
            Dim row As dsEntitySets.EntitySetsRow

            If Not _bFilterActive Then
                row = _table.Item(index)
                Return New EntitySet(row)
            Else
                With FilteredRows
                    row = .Item(index)
                    Item = New EntitySet(row)
                    .Item(index) = row
                End With
            End If
        End Get
        Set(ByVal Value As EntitySet)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' Only an object whose runtime type is exactly EntitySet is accepted.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As EntitySet)
        Dim chk As Type = GetType(EntitySet)

        If value.GetType Is chk Then
            _table.AddEntitySetsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, EntitySet))
    End Sub
    ''' <summary>
    ''' Rows.Remove detaches the row from the table entirely instead of marking it Deleted, so no
    ''' Deleted row remains for a later adapter update. The loop returns right after the removal,
    ''' before the changed collection is enumerated again. When no ID matches, the function ends
    ''' without a Return and yields False.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As EntitySet) As Boolean
        Dim row As dsEntitySets.EntitySetsRow

        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")

        For Each row In _table.Rows
            If row.EntitySetID = value.EntitySetID Then
                _table.Rows.Remove(row)
                Return True
            End If
        Next
    End Function
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of EntitySet)
        Return New EntitySetsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As system.collections.generic.IEnumerator(of EntitySet)
        Return New EntitySetsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    Public Class EntitySetsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of EntitySet)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As EntitySetList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub
        ''' <summary>
        ''' With IsLocked, the filter and sort are applied once here and the matching current rows
        ''' are kept in a private list; without it, every step reads through the parent list.
        ''' </summary>
        Public Sub New(ByVal table As dsEntitySets.EntitySetsDataTable, ByVal ParentList As EntitySetList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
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
        ''' Prefers the snapshot, then the parent's filtered rows, then the parent's table, and
        ''' wraps the row at the current position.
        ''' </summary>
        Public ReadOnly Property Current() As EntitySet Implements System.Collections.Generic.IEnumerator(Of EntitySet).Current
            Get
                Dim row As dsEntitySets.EntitySetsRow

                If _IsLocked Then
                    With _rows
                        row = .Item(_iCurrentRow)
                        Current = New EntitySet(row)
                        .Item(_iCurrentRow) = row
                    End With
                ElseIf _ParentList.IsFilterActive Then
                    With _ParentList.FilteredRows
                        row = .Item(_iCurrentRow)
                        Current = New EntitySet(row)
                        .Item(_iCurrentRow) = row
                    End With
                Else
                    row = _ParentList._table.Item(_iCurrentRow)
                    Current = New EntitySet(row)
                End If
            End Get
        End Property
        ''' <summary>
        ''' Moves ahead before testing, so the first call lands on 0. The bound is the snapshot size
        ''' when locked and the parent's Count otherwise.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                Return (_iCurrentRow <= _rows.Count - 1)
            Else
                Return (_iCurrentRow <= _ParentList.Count - 1)
            End If
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
End Class
