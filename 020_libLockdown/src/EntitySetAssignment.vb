' Wraps rows of the typed EntitySetAssignments dataset, each linking an entity ID to an entity set
' ID, as editable objects, and gathers them in a list that loads, adds, removes and enumerates
' them. An EntitySetAssignment either owns a new row placed in a dataset or wraps a row already in
' one, and shares that row with its TableBase base through _Baserow. Validation and saving run
' through the base class's overrides. The list owns one dataset and fills it through DBFind. On
' every index or enumeration step it hands out a fresh wrapper over a row, so edits made through
' any wrapper land in the shared table.
Imports clDatabase
Imports clDatabase.RegistryFunctions

Public Class EntitySetAssignment
    Inherits TableBase

    ''' <summary>
    ''' Typed row this object reads and writes; the same reference goes into _Baserow so base-class
    ''' logic works on the same row.
    ''' </summary>
    Protected _row As dsEntitySetAssignments.EntitySetAssignmentsRow

    Public Sub New()
        NewPrep()

        Dim ds As New dsEntitySetAssignments

        NewData(ds)

        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps an existing row without building a new one, so property changes show up directly in
    ''' that row's table; the list's indexer and enumerator rely on this.
    ''' </summary>
    Public Sub New(ByRef row As dsEntitySetAssignments.EntitySetAssignmentsRow)
        NewPrep()

        _row = row
        _Baserow = _row

        NewPost()
    End Sub
    ''' <summary>
    ''' Adds a fresh row to the caller's dataset, so the new object belongs to that dataset's table
    ''' from the start; NewEntitySetAssignment relies on this.
    ''' </summary>
    Public Sub New(ByRef ds As dsEntitySetAssignments)
        NewPrep()

        NewData(ds)
        NewPost()
    End Sub
    Public Sub NewData(ByRef ds As dsEntitySetAssignments)
        ' Both IDs start at 0, which Validate rejects, so a new assignment cannot pass validation
        ' until both hold positive values. The row joins the table here, before the caller has
        ' filled it in.
        _row = ds.EntitySetAssignments.NewEntitySetAssignmentsRow

        _Baserow = _row

        _row.EntityID = 0
        _row.EntitySetID = 0

        ds.EntitySetAssignments.AddEntitySetAssignmentsRow(_row)
    End Sub
    ReadOnly Property EntitySetAssignmentID() As Int32
        Get
            Return _row.EntitySetAssignmentID
        End Get
    End Property
    Property EntityID() As Int32
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Int32)
            _row.EntityID = Value
        End Set
    End Property
    Property EntitySetID() As Int32
        Get
            Return _row.EntitySetID
        End Get
        Set(ByVal Value As Int32)
            _row.EntitySetID = Value
        End Set
    End Property

    ''' <summary>
    ''' EntitySetID is checked first, so a row with both IDs at 0 reports only the missing
    ''' EntitySetID.
    ''' </summary>
    Protected Overrides Sub Validate()
        If Not _row.EntitySetID > 0 Then Throw New ArgumentException("EntitySetID must be specified")
        If Not _row.EntityID > 0 Then Throw New ArgumentException("EntityID must be specified")
    End Sub
    ''' <summary>
    ''' Saves the given rows directly through the Update method of the EntitySetAssignments table
    ''' adapter.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)

        GlobalSettings.Database.TableAdapters.EntitySetAssignments.Update(rows)
    End Sub
End Class

Public Class EntitySetAssignmentList
    Inherits TableCollectionBase(Of EntitySetAssignment)

    Protected _ds As dsEntitySetAssignments
    Protected _table As dsEntitySetAssignments.EntitySetAssignmentsDataTable

    ''' <summary>
    ''' The first auto-increment column is switched to seed -1 and step -1. Rows added locally then
    ''' take IDs -1, -2, -3 and so on, which cannot clash with the positive IDs loaded from the
    ''' database.
    ''' </summary>
    Public Sub New()
        _ds = New dsEntitySetAssignments
        _table = _ds.EntitySetAssignments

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
    ''' The row is already in this list's table once the constructor returns, so the result needs no
    ''' Add; adding it again would fail because the row already belongs to a table.
    ''' </summary>
    Public Function NewEntitySetAssignment() As EntitySetAssignment
        Return New EntitySetAssignment(_ds)
    End Function
    Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        ByEntitySetID = 4
    End Enum
    ''' <summary>
    ''' Clears the list and resets the position before each query, so results replace earlier ones.
    ''' All is a greater-than-0 test on EntitySetAssignmentID, so it covers every row with a
    ''' positive ID; the other cases test one column for equality with Value.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.EntitySetAssignments.DataAdapter

        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.All
                db.DBSelectQuery(True, _ds, da, "EntitySetAssignmentID", "0", SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, da, "EntitySetAssignmentID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByEntitySetID
                db.DBSelectQuery(True, _ds, da, "EntitySetID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByEntityID
                db.DBSelectQuery(True, _ds, da, "EntityID", Value, SearchParameter.ParamTestEnum.Equal)
        End Select
    End Function
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Each read builds a new wrapper over the row, so two reads of the same index give different
    ''' objects over one row. With a filter active, the index counts through FilteredRows rather
    ''' than the whole table.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As EntitySetAssignment
        Get
            Dim row As dsEntitySetAssignments.EntitySetAssignmentsRow

            If Not _bFilterActive Then
                row = _table.Item(index)
                Return New EntitySetAssignment(row)
            Else
                With FilteredRows
                    row = .Item(index)
                    Item = New EntitySetAssignment(row)
                    .Item(index) = row
                End With
            End If
        End Get
        Set(ByVal Value As EntitySetAssignment)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' Accepts only the exact EntitySetAssignment type; an instance of a subclass is rejected even
    ''' though it carries the same kind of row.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As EntitySetAssignment)
        Dim chk As Type = GetType(EntitySetAssignment)

        If value.GetType Is chk Then
            _table.AddEntitySetAssignmentsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, EntitySetAssignment))
    End Sub
    ''' <summary>
    ''' Matches on EntitySetAssignmentID and skips rows already marked Deleted, since reading a
    ''' field of a deleted row throws. Delete marks a saved row so the next adapter update removes
    ''' it from the database, while a row added but never saved is dropped at once. Returning
    ''' straight after Delete avoids stepping further through a changed collection.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As EntitySetAssignment) As Boolean
        Dim row As dsEntitySetAssignments.EntitySetAssignmentsRow

        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")

        For Each row In _table.Rows
            If row.RowState <> DataRowState.Deleted AndAlso row.EntitySetAssignmentID = value.EntitySetAssignmentID Then
                row.Delete()
                Return True
            End If
        Next
        Return False
    End Function
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of EntitySetAssignment)
        ' A live enumerator reads the parent list on each step, whereas the locked one works from
        ' a snapshot.
        Return New EntitySetAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As system.collections.generic.IEnumerator(of EntitySetAssignment)
        Return New EntitySetAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    Public Class EntitySetAssignmentsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of EntitySetAssignment)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As EntitySetAssignmentList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub
        ''' <summary>
        ''' For a locked enumerator, the rows matching the current filter and sort are copied once,
        ''' excluding deleted rows, so later changes to the table do not alter what it returns. An
        ''' unlocked enumerator keeps no rows and reads through the parent on each access.
        ''' </summary>
        Public Sub New(ByVal table As dsEntitySetAssignments.EntitySetAssignmentsDataTable, ByVal ParentList As EntitySetAssignmentList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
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
        ''' Takes the row at the current position from the snapshot, else from the parent's filtered
        ''' rows, else from the whole table, and wraps it in a new object.
        ''' </summary>
        Public ReadOnly Property Current() As EntitySetAssignment Implements System.Collections.Generic.IEnumerator(Of EntitySetAssignment).Current
            Get
                Dim row As dsEntitySetAssignments.EntitySetAssignmentsRow

                If _IsLocked Then
                    With _rows
                        row = .Item(_iCurrentRow)
                        Current = New EntitySetAssignment(row)
                        .Item(_iCurrentRow) = row
                    End With
                ElseIf _ParentList.IsFilterActive Then
                    With _ParentList.FilteredRows
                        row = .Item(_iCurrentRow)
                        Current = New EntitySetAssignment(row)
                        .Item(_iCurrentRow) = row
                    End With
                Else
                    row = _ParentList._table.Item(_iCurrentRow)
                    Current = New EntitySetAssignment(row)
                End If
            End Get
        End Property
        ''' <summary>
        ''' Advances first, then reports whether the position is in range. The first call moves from
        ''' -1 to 0, so an empty source gives False at once.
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
