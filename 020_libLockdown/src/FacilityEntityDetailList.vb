' Holds a typed in-memory table of facility entity detail rows and hands out FacilityEntityDetail
' wrappers around them. DBFind empties the table and refills it from the database through the
' shared global connection, while Find searches only the rows already loaded. Enumeration comes in
' two forms: a live one that reads through the list's current rows, filtered or not, and a locked
' one that copies the matching rows when it is created. Add and Remove work on the table directly,
' and Remove refuses to run while a filter is active.
Imports clDatabase
Imports clDatabase.SearchParameter

Public Class FacilityEntityDetailList
    Inherits TableCollectionBase(Of FacilityEntityDetail)

#Region "Declarations"
    ''' <summary>
    ''' The typed dataset and its single table; the constructor also assigns both to the base class
    ''' fields, so base members see the same rows.
    ''' </summary>
    Protected _ds As dsFacilityEntityDetails
    Protected _table As dsFacilityEntityDetails.FacilityEntityDetailsDataTable
    Public Enum FindEnum
        ByFacilityEntityDetailID = 1
    End Enum
    Public Enum DBFindEnum
        ByFacilityEntityDetailID = 1
    End Enum

#End Region

#Region "New"
    Public Sub New()
        _ds = New dsFacilityEntityDetails
        _table = _ds.FacilityEntityDetails

        'set the auto increment seed
        For Each c As DataColumn In _ds.Tables(0).Columns
            ' Only the first auto-increment column of the first table is changed. A seed and step
            ' of -1 give locally added rows the IDs -1, -2, -3 and so on, which keeps them apart
            ' from the positive keys read back from the database.
            If c.AutoIncrement Then
                c.AutoIncrementSeed = -1
                c.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub
#End Region

    ''' <summary>
    ''' Return a new facility entity detail object
    ''' </summary>
    Public Function NewFacilityEntityDetail() As FacilityEntityDetail
        ' Passes this list's own dataset to the new object rather than creating a fresh one.
        Return New FacilityEntityDetail(_ds)
    End Function

#Region "Find methods"
    Public Function DBFind(type As DBFindEnum, Value As Object) As Object
        ' Forwards with BypassUserRestriction set to False.
        Return DBFind(type, Value, False)
    End Function
    Public Function DBFind(type As DBFindEnum, Value As Object, BypassUserRestriction As Boolean) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da = Globals.GlobalSettings.Database.TableAdapters.FacilityEntityDetails.DataAdapter

        ' The table is emptied and the cursor reset first, so every call replaces earlier results
        ' instead of adding to them.
        Clear()
        _iCurrentRow = 0

        Select Case (type)
            Case DBFindEnum.ByFacilityEntityDetailID
                ' Loads into _ds the rows whose FacilityEntityDetailID equals Value, through the
                ' table adapter's select.
                db.DBSelectQuery(True, _ds, da, "FacilityEntityDetailID", Value, ParamTestEnum.Equal)
        End Select
    End Function

    Public Function Find(type As FindEnum, Value As Object) As FacilityEntityDetail

        Dim result() As dsFacilityEntityDetails.FacilityEntityDetailsRow

        Select Case (type)
            Case FindEnum.ByFacilityEntityDetailID
                ' The filter is built by concatenation, so a Value of 42 gives the expression
                ' FacilityEntityDetailID = 42, and a string Value ends up unquoted in the
                ' expression.
                result = _table.Select("FacilityEntityDetailID = " & Value)
        End Select
        ' GetUpperBound(0) is the length minus one. Two or more matches give at least 1 and throw,
        ' no match gives -1 and returns Nothing, and exactly one match gives 0 and is wrapped.
        If result.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple facility entities found with the same identifier.")
        ElseIf result.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return (New FacilityEntityDetail(result(0)))
        End If
    End Function
#End Region

    ''' <summary>
    ''' Iterator returned by the list's GetEnumerator methods. It keeps its own position, starting
    ''' at -1, so the first MoveNext lands on row 0.
    ''' </summary>
    Public Class FacilityEntityDetailsEnumerator
        Implements IEnumerator(Of FacilityEntityDetail)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As FacilityEntityDetailList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(table As dsFacilityEntityDetails.FacilityEntityDetailsDataTable, ParentList As FacilityEntityDetailList, filter As String, sort As String, IsLocked As Boolean, View As DataViewRowState)
            ' Only the locked form takes a snapshot: Select with the filter, sort and row state
            ' copies the matching rows into a list now, so rows later added to or removed from the
            ' table do not change what it walks. In the unlocked form the filter and sort
            ' arguments are not used.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

#Region "Enumerator Implementation"
        Public ReadOnly Property Current As FacilityEntityDetail Implements IEnumerator(Of FacilityEntityDetail).Current
            Get
                ' Each read builds a new wrapper object around the row at the current position;
                ' Current is only valid after MoveNext has returned True.
                If _IsLocked Then
                    Return New FacilityEntityDetail(_rows(_iCurrentRow))
                Else
                    ' The live form reads through the parent on every access, using its filtered
                    ' rows when a filter is active and the raw table otherwise.
                    If _ParentList.IsFilterActive Then
                        Return New FacilityEntityDetail(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New FacilityEntityDetail(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow <= _rows.Count - 1 Then Return True
            Else
                ' The live form checks against the parent's Count at each step, so a change to the
                ' parent during enumeration changes how far it runs.
                If _iCurrentRow <= _ParentList.Count - 1 Then Return True
            End If
            Return False
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
#End Region

    End Class

#Region "Rest of collection implementation"
    Public Overrides Sub Add(ByVal value As FacilityEntityDetail)
        ' The exact type test rejects any subclass of FacilityEntityDetail as well as unrelated
        ' types.
        If value.GetType Is GetType(FacilityEntityDetail) Then
            _table.AddFacilityEntityDetailsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' When a filter is active, index counts within the filtered rows, not the whole table; each
    ''' get returns a new wrapper.
    ''' </summary>
    Public Property Item(index As Integer) As FacilityEntityDetail
        Get
            If Not _bFilterActive Then
                Return New FacilityEntityDetail(_table(index))
            Else
                Return New FacilityEntityDetail(FilteredRows(index))
            End If
        End Get
        Set(Value As FacilityEntityDetail)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Remove(value As Object)
        ' CType throws if value is not a FacilityEntityDetail.
        Remove(CType(value, FacilityEntityDetail))
    End Sub

    Public Overrides Function Remove(ByVal value As FacilityEntityDetail) As Boolean
        ' The match below runs over the whole table, so it is blocked while a filter is active.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim oFound As dsFacilityEntityDetails.FacilityEntityDetailsRow

        For Each oFound In _table.Rows
            If oFound.FacilityEntityDetailID = value.FacilityEntityDetailID Then
                ' DataRowCollection.Remove takes the row out of the table outright rather than
                ' marking it Deleted. The immediate return leaves the For Each before the changed
                ' collection is touched again.
                _table.Rows.Remove(oFound)
                Return True
            End If
        Next

        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of FacilityEntityDetail)
        ' Live enumerator that reads through the list at each step.
        Return New FacilityEntityDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of FacilityEntityDetail)
        ' Locked enumerator: a snapshot of the current rows under the list's present filter and
        ' sort.
        Return New FacilityEntityDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(View As DataViewRowState) As System.Collections.IEnumerator
        ' The same snapshot, but the caller chooses the row state, e.g. DataViewRowState.Added to
        ' walk only the rows added since the last accept.
        Return New FacilityEntityDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function
#End Region


End Class
