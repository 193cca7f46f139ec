' Holds phone time refund retry records in a typed DataSet table as a collection, and hands out
' PhoneTimeRefundRetries wrappers built around its rows. DBFind loads rows from the database: it
' queues select parameters on the shared Database and then runs DBSelectQuery with this list's
' table adapter. Find searches only rows that are already loaded. Item, the enumerator's Current
' and MoveNext read either the whole table or the base class's FilteredRows, depending on whether
' a filter is active. Locked enumerators take a snapshot of the matching rows when they are
' created, while unlocked ones index the live rows by position.
Imports clDatabase

Public Class PhoneTimeRefundRetriesList
    Inherits TableCollectionBase(Of PhoneTimeRefundRetries)
    Protected _ds As dsPhoneTimeRefundRetries
    Protected _table As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesDataTable

    Public Sub New()
        MyBase.New()
        _ds = New dsPhoneTimeRefundRetries()
        _table = _ds.PhoneTimeRefundRetries
        ' Only the first auto-increment column found is changed. New rows created in memory then
        ' get IDs of -1, -2, -3 and so on.
        For Each aCol As DataColumn In _ds.Tables(0).Columns
            If aCol.AutoIncrement Then
                aCol.AutoIncrementSeed = -1 'Change the seed from zero (which primary keys don't like) to -1, so they will be unqiue
                aCol.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Registers the same dataset and table with the base class, so base members that read
        ' _Baseds and Basetable see the rows this class loads.
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewPhoneTimeRefundRetries() As PhoneTimeRefundRetries
        ' The new item is built against this list's dataset rather than a fresh one.
        Return New PhoneTimeRefundRetries(_ds)
    End Function

    Public Enum DBFindEnum
        AllNotCompleted = 0
        ByPrimaryAndSecondaryIDTypeAndNotComplete = 1
    End Enum

    ''' <summary>
    ''' This overload handles only AllNotCompleted; any other value throws before any query runs.
    ''' Parameters are queued on the shared Database and then consumed by DBSelectQuery, so nothing
    ''' else should add parameters in between.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum) As Object
        Dim db As Database = GlobalSettings.Database
        Dim DataAdapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.PhoneTimeRefundRetries.DataAdapter

        If ClearRecords Then Me.Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.AllNotCompleted
                ' IsComplete is matched against 0, so only retries not yet completed are selected.
                db.AddSelectParameter("IsComplete", 0)
            Case Else
                Throw New Exception("Unhandled multi parameter RestrictionOverride Query")
        End Select

        ' ClearRecords is passed on here as well as being used for Me.Clear above. Results land in
        ' _ds, so _table and every wrapper over its rows see them.
        db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
    End Function

    ''' <summary>
    ''' Never clears, so the new results are added to whatever rows are already loaded.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, _
                    ByVal Value As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        Return Me.DBFind(False, Type, Value, Value2, Value3)
    End Function

    ''' <summary>
    ''' Only ByPrimaryAndSecondaryIDTypeAndNotComplete is handled here, and AllNotCompleted must go
    ''' through the two-argument overload. For example, DBFind(True,
    ''' ByPrimaryAndSecondaryIDTypeAndNotComplete, 12, 34, 2) clears the list and then selects rows
    ''' with PrimaryEntityID 12, SecondaryEntityID 34, Type 2 and IsComplete 0.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        Dim db As Database = GlobalSettings.Database
        Dim DataAdapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.PhoneTimeRefundRetries.DataAdapter

        If ClearRecords Then Me.Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByPrimaryAndSecondaryIDTypeAndNotComplete
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("SecondaryEntityID", Value2)
                db.AddSelectParameter("Type", Value3)
                db.AddSelectParameter("IsComplete", 0)
            Case Else
                Throw New Exception("Unhandled multi parameter RestrictionOverride Query")
        End Select

        db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
    End Function

    Public Enum FindEnum
        PhoneTimeRefundRetriesID = 0
    End Enum

    ''' <summary>
    ''' Searches only rows already in memory, using a DataTable.Select expression built by
    ''' concatenating Value.ToString. Returns Nothing when no row matches.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PhoneTimeRefundRetries
        Dim rows() As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow

        Select Case Type
            Case FindEnum.PhoneTimeRefundRetriesID
                rows = _table.Select("PhoneTimeRefundRetriesID = " & Value.ToString)
        End Select

        ' GetUpperBound(0) is the row count minus one: 0 means exactly one match, -1 means none,
        ' and anything above 0 means two or more.
        If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple restriction overrides found with the same identifier.")

        If rows.GetUpperBound(0) < 0 Then Return Nothing

        Return New PhoneTimeRefundRetries(rows(0))

    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new wrapper over the row, so two reads of the same index give different
    ''' objects sharing one DataRow. With a filter active, index counts positions within
    ''' FilteredRows, not the table. The setter always throws.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As PhoneTimeRefundRetries
        Get
            If Me._bFilterActive = False Then
                Dim row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow = _table.Item(index)
                Return New PhoneTimeRefundRetries(row)
            Else
                Return New PhoneTimeRefundRetries(Me.FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As PhoneTimeRefundRetries)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The exact-type check rejects subclasses. A row already in _table is left alone; any other
    ''' row is copied in by ImportRow, so later edits to value's own row do not reach the list's
    ''' copy.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As PhoneTimeRefundRetries)
        If value.GetType Is GetType(PhoneTimeRefundRetries) Then
            If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(DirectCast(value, PhoneTimeRefundRetries))
    End Sub

    ''' <summary>
    ''' Matches on PhoneTimeRefundRetriesID rather than by reference, so a wrapper from another list
    ''' with the same ID removes this list's row. Exit For right after the removal stops the For
    ''' Each from going on over a Rows collection that has just changed.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As PhoneTimeRefundRetries) As Boolean
        If Me._bFilterActive Then Throw New Exception("Remove attempted with filter active")

        Dim removed As Boolean
        For Each row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow In _table.Rows
            If row.PhoneTimeRefundRetriesID = value.PhoneTimeRefundRetriesID Then
                _table.Rows.Remove(row)
                removed = True
                Exit For
            End If
        Next

        Return removed
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PhoneTimeRefundRetries)
        ' Unlocked: the enumerator walks the live table or filtered rows by position. The filter
        ' and sort arguments passed here are not stored.
        Return New PhoneTimeRefundRetriesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PhoneTimeRefundRetries)
        ' Locked: the rows matching the current filter and sort are captured now, and CurrentRows
        ' leaves out deleted rows.
        Return New PhoneTimeRefundRetriesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        ' Same as the locked enumerator, but the caller chooses the DataViewRowState, for example
        ' Deleted to visit rows marked for deletion.
        Return New PhoneTimeRefundRetriesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Class PhoneTimeRefundRetriesEnumerator
        Implements IEnumerator(Of PhoneTimeRefundRetries)

        ''' <summary>
        ''' Starts before the first row, so the first MoveNext lands on 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PhoneTimeRefundRetriesList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean


        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesDataTable, ByVal ParentList As PhoneTimeRefundRetriesList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            If IsLocked Then
                ' table.Select copies the matching rows into a list, so later table changes do not
                ' change what a locked enumerator visits. When not locked, _rows stays Nothing and
                ' _IsLocked stays False.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current() As PhoneTimeRefundRetries Implements IEnumerator(Of PhoneTimeRefundRetries).Current
            Get
                If _IsLocked Then
                    Dim row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow = _rows(_iCurrentRow)
                    Return New PhoneTimeRefundRetries(row)
                Else
                    ' The filter state is checked on every read, so switching the parent's filter
                    ' mid-enumeration changes which rows the positions refer to.
                    If _ParentList.IsFilterActive Then
                        Dim row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow = _ParentList.FilteredRows(_iCurrentRow)
                        Return New PhoneTimeRefundRetries(row)
                    Else
                        Dim row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow = _ParentList._table.Item(_iCurrentRow)
                        Return New PhoneTimeRefundRetries(row)
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property Current1() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The parent's Count is read on every call. For example, with 3 rows the third
                ' MoveNext reaches index 2 and returns True, and the fourth reaches 3, which is
                ' more than 2, so it returns False.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            ' Only rewinds the position; a locked snapshot is not taken again.
            _iCurrentRow = -1
        End Sub
    End Class


End Class
