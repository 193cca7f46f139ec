''' <summary>
''' Wraps the typed pre-booking detail table in a collection of PreBookingDetail objects. DBFind
''' fills the table from the database through the shared GlobalSettings.Database, and Item, Add,
''' Import and Remove then work on the loaded rows in memory. Each read builds a new
''' PreBookingDetail around an existing row. Enumeration has two modes: the plain enumerator reads
''' the list live and follows the list's active filter, while the locked one takes a snapshot of the
''' current filter and sort when it is created. Remove refuses to run while a filter is active.
''' </summary>
Public Class PreBookingDetailList
    Inherits TableCollectionBase(Of PreBookingDetail)
    Protected _ds As clDatabase.dsPreBookingDetails
    Protected _table As clDatabase.dsPreBookingDetails.PreBookingDetailsDataTable

    Public Sub New()

        _ds = New clDatabase.dsPreBookingDetails
        _table = _ds.PreBookingDetails
        ' A negative seed and step make keys for rows created locally count down from -1: the
        ' first new row gets -1, the second -2, and so on.
        For Each c As DataColumn In _ds.Tables(0).Columns
            If c.AutoIncrement = True Then
                c.AutoIncrementSeed = -1
                c.AutoIncrementStep = -1
            End If
        Next
        ' The base class is handed the same dataset and table, so its members and the ones here
        ' work on one set of rows.
        Me._Baseds = _ds
        MyBase.Basetable = Me._table

    End Sub

    Public Function NewPreBookingDetail() As PreBookingDetail
        Return New PreBookingDetail(_ds, Me)
    End Function

    Public Enum DBFindEnum
        All
        ByTransactionID
        ByPreBookingID
    End Enum

    ''' <summary>
    ''' Select parameters are added to the shared database object first and DBSelectQuery runs
    ''' afterwards, so each criterion must be in place before the query call in its case.
    ''' ClearRecords both empties this list beforehand and is passed on to DBSelectQuery.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim adapter As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.PreBookingDetails.DataAdapter

        If (ClearRecords = True) Then
            Me.Clear()
        End If

        ' Resets the list's row position to the first row after a new load.
        Me._iCurrentRow = 0

        Select Case Type
            Case PreBookingDetailList.DBFindEnum.All
                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            Case DBFindEnum.ByPreBookingID
                ' Value is passed as is to an equality test on PreBookingID; nothing checks its
                ' type here.
                db.AddSelectParameter("PreBookingID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            Case DBFindEnum.ByTransactionID
                db.AddSelectParameter("TransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            ' Reached only by a value outside the three named members, such as an integer cast to
            ' DBFindEnum.
            Case Else
                Throw New System.Exception("Unhandled Database Query")
        End Select

    End Function
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property


    Public Shadows Property Item(index As Integer) As PreBookingDetail
        Get
            Dim row As clDatabase.dsPreBookingDetails.PreBookingDetailsRow
            ' With no filter the index counts over every row of the table; with a filter it counts
            ' only over FilteredRows, so the same index can name different rows in the two modes.
            If Me._bFilterActive = False Then
                row = Me._table.Item(index)
                Return New PreBookingDetail(CType((CObj(row)), clDatabase.dsPreBookingDetails.PreBookingDetailsRow), Me)
            Else
                Dim list As List(Of DataRow)
                list = Me.FilteredRows
                row = CType(list(index), clDatabase.dsPreBookingDetails.PreBookingDetailsRow)
                Dim p As PreBookingDetail
                p = New PreBookingDetail(row, Me)
                list(index) = CType(row, DataRow)
                Return p
            End If
        End Get
        Set(value As PreBookingDetail)
            ' Items are read-only through the indexer; rows go in through Add or Import.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property



    Public Overrides Sub Add(value As PreBookingDetail)
        ' The exact-type comparison rejects subclasses of PreBookingDetail as well as unrelated
        ' types, and a null value fails at GetType before any check.
        If value.GetType() = GetType(PreBookingDetail) Then
            Me._table.AddPreBookingDetailsRow(CType(value.DataRow, clDatabase.dsPreBookingDetails.PreBookingDetailsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Overloads Sub Import(Value As PreBookingDetail)
        ' ImportRow adds a copy of the row, with its values and row state, to this table and
        ' leaves the source row where it was.
        Me._table.ImportRow(Value.DataRow)
    End Sub

    Public Overrides Sub Remove(value As Object)
        Me.Remove(CType(value, PreBookingDetail))
    End Sub

    ''' <summary>
    ''' Matches by PreBookingDetailID rather than by object, since each read creates a new wrapper.
    ''' The first matching row is removed and True returned, or False if none matches.
    ''' </summary>
    Public Overrides Function Remove(value As PreBookingDetail) As Boolean
        Dim drv As clDatabase.dsPreBookingDetails.PreBookingDetailsRow
        ' Throws instead of searching whenever the list is filtered, even if the row would be
        ' found.
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If
        For Each drv In _table.Rows
            If drv.PreBookingDetailID = value.PreBookingDetailID Then
                ' Returning straight after the removal means the loop never advances over the
                ' changed row collection.
                _table.Rows.Remove(CType(drv, DataRow))
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PreBookingDetail)
        ' The live enumerator ignores the filter and sort it is given and instead follows whatever
        ' filter the list has when each item is read.
        Return New PreBookingDetailsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PreBookingDetail)
        ' The locked enumerator fixes its rows now, so rows added or removed later are not seen
        ' and its count cannot change under it.
        Return New PreBookingDetailsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    Public Class PreBookingDetailsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PreBookingDetail)


        ''' <summary>
        ''' Starts before the first row; Current is only valid after MoveNext has returned True.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As PreBookingDetailList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean
        ''' <summary>
        ''' Nothing to release; the enumerator holds only references to the list and its rows.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub
        Public Sub New(table As clDatabase.dsPreBookingDetails.PreBookingDetailsDataTable, ParentList As PreBookingDetailList, filter As String, sort As String, IsLocked As Boolean)
            ' _rows and _IsLocked are set only in locked mode; otherwise _IsLocked keeps its
            ' default False and _rows stays Nothing.
            If (IsLocked = True) Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Public ReadOnly Property Current As PreBookingDetail Implements IEnumerator(Of PreBookingDetail).Current
            Get
                Dim row As clDatabase.dsPreBookingDetails.PreBookingDetailsRow
                ' Locked mode reads from the snapshot; live mode rereads the parent each time,
                ' through FilteredRows when a filter is active or the whole table otherwise.
                If (_IsLocked = True) Then
                    row = DirectCast(_rows((_iCurrentRow)), clDatabase.dsPreBookingDetails.PreBookingDetailsRow)
                    Dim trow As New PreBookingDetail(row, _ParentList)
                    _rows(_iCurrentRow) = row
                    Return trow
                Else
                    If (_ParentList.IsFilterActive = True) Then
                        row = DirectCast(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsPreBookingDetails.PreBookingDetailsRow)
                        Dim trow As New PreBookingDetail(row, _ParentList)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return trow
                    Else
                        row = _ParentList._table.Item(_iCurrentRow)
                        Return New PreBookingDetail(row, Me._ParentList)
                    End If
                End If
            End Get
        End Property
        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            ' With three rows, the first three calls move to 0, 1 and 2 and return True; the
            ' fourth moves to 3 and returns False.
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > (_rows.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' Live mode bounds against the parent's Count as it stands at each call, not a
                ' count taken at the start.
                If _iCurrentRow > (_ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            ' Returns to before the first row; a locked enumerator keeps its old snapshot rather
            ' than taking a new one.
            _iCurrentRow = -1
        End Sub
    End Class
End Class
