' Wraps rows of the IVRCalls dataset table in IVRCall objects and keeps the derived CallSeconds
' and CallHour columns in step with the start and end dates. IVRCallList owns one dataset and
' loads rows into it through the shared GlobalSettings.Database object: the five-argument DBFind
' first queues select parameters on that object, then calls the three-argument DBFind, which runs
' the query. Item and the enumerators build a new IVRCall around the stored row on every read, so
' edits made through any wrapper go straight to the shared row. A locked enumerator walks a
' snapshot of rows taken when it is created, while an unlocked one reads the live list at each
' step.
Option Strict Off
Imports System.Data.SqlClient

Public Class IVRCall
    Inherits TableBase
    ''' <summary>
    ''' Typed row that every property reads and writes; it is also handed to the base class as
    ''' _Baserow.
    ''' </summary>
    Protected _row As clDatabase.dsIVRCalls.IVRCallsRow

    ''' <summary>
    ''' Creates a private dataset holding one new row, so this call can later be added to a list,
    ''' whose table will copy the row in.
    ''' </summary>
    Sub New()
        MyBase.New()
        NewPrep()

        Dim ds As clDatabase.dsIVRCalls = New clDatabase.dsIVRCalls
        NewData(ds)

        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps a row that already exists without changing any of its values; the list's Item and
    ''' enumerators use this.
    ''' </summary>
    Sub New(ByRef row As clDatabase.dsIVRCalls.IVRCallsRow)
        MyBase.New()
        NewPrep()

        _row = row
        _Baserow = _row

        NewPost()
    End Sub

    Sub New(ByRef ds As clDatabase.dsIVRCalls)
        MyBase.New()
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new row to ds with both dates set to now, so CallSeconds 0 and CallHour 0 start out
    ''' consistent until a date setter recomputes them.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsIVRCalls)
        _row = ds.IVRCalls.NewIVRCallsRow
        _Baserow = _row

        _row.DateCallEnd = System.DateTime.Now
        _row.DateCallStart = System.DateTime.Now
        _row.CallSeconds = 0
        _row.CallHour = 0
        _row.EntityID = 0

        ds.IVRCalls.AddIVRCallsRow(_row)

    End Sub

#Region "Properties"

    ReadOnly Property IVRCallID() As Integer
        Get
            Return _row.IVRCallID
        End Get
    End Property

    Property DateCallStart() As System.DateTime
        Get
            Return _row.DateCallStart
        End Get
        Set(ByVal Value As System.DateTime)
            _row.DateCallStart = Value
            ' Setting the start changes both derived values, while setting the end changes only
            ' the duration, because CallHour depends only on the start.
            SetCallSeconds()
            SetCallHour()
        End Set
    End Property

    Property DateCallEnd() As System.DateTime
        Get
            Return _row.DateCallEnd
        End Get
        Set(ByVal Value As System.DateTime)
            _row.DateCallEnd = Value
            SetCallSeconds()
        End Set
    End Property

    Property EntityID() As System.Int32
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As System.Int32)
            ' Negative values are ignored without error, and the previous EntityID is kept.
            If Value >= 0 Then _row.EntityID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the whole seconds between start and end, but only when DateDiff counts fewer than 7
    ''' days between them; otherwise it stores 0. Example: start 10:00:00 and end 10:05:30 give 330.
    ''' An end earlier than the start gives a negative result, which is clamped to 0.
    ''' </summary>
    Private Sub SetCallSeconds()
        Try
            If DateDiff(DateInterval.Day, _row.DateCallStart, _row.DateCallEnd) < 7 Then
                _row.CallSeconds = CInt(_row.DateCallEnd.Subtract(_row.DateCallStart).TotalSeconds)
                If _row.CallSeconds < 0 Then _row.CallSeconds = 0
            Else
                _row.CallSeconds = 0
            End If
        Catch ex As Exception
            Return
        End Try
    End Sub

    Private Sub SetCallHour()
        Try
            ' Example: a start of 14:45 stores 14.
            _row.CallHour = _row.DateCallStart.Hour
        Catch ex As Exception
            Return
        End Try
    End Sub

    ReadOnly Property CallSeconds() As Integer
        Get
            Return _row.CallSeconds
        End Get
    End Property

    ReadOnly Property CallHour() As Integer
        Get
            Return _row.CallHour
        End Get
    End Property
#End Region

#Region "Database Reads/Writes"
    ''' <summary>
    ''' Nothing is checked before a save.
    ''' </summary>
    Protected Overrides Sub Validate()
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Sends the given rows through the IVRCalls data adapter of the shared database object.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.IVRCalls.DataAdapter, rows)
    End Sub
#End Region
End Class

Public Class IVRCallList
    Inherits TableCollectionBase(Of IVRCall)
    Protected _ds As clDatabase.dsIVRCalls
    Protected _table As clDatabase.dsIVRCalls.IVRCallsDataTable

    Public Sub New()
        _ds = New clDatabase.dsIVRCalls
        _table = _ds.IVRCalls
        Dim col As DataColumn
        ' Only the first auto-increment column is changed. Its seed and step of -1 give locally
        ' added rows IDs -1, -2 and so on, which cannot clash with the IDs above 0 that the All
        ' query loads.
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

    Public Function NewIVRCall() As IVRCall
        Return New IVRCall(_ds)
    End Function


#Region "Database Reads/Writes"
    Enum DBFindEnum
        ByID = 1
        All = 2
    End Enum

    ''' <summary>
    ''' The entity filter is added only when EntityID is greater than 0. Both date bounds apply to
    ''' DateCallStart and include their end points, so a call counts when it starts between
    ''' StartDate and EndDate. The result always replaces the records already held.
    ''' </summary>
    Public Overloads Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal EntityID As Integer, ByVal StartDate As System.DateTime, ByVal EndDate As System.DateTime)
        Dim db As clDatabase.Database = GlobalSettings.Database
        If EntityID > 0 Then db.AddSelectParameter("EntityID", EntityID, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectParameter("DateCallStart", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectParameter("DateCallStart", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        DBFind(True, type, Value)
    End Function

    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.IVRCalls.DataAdapter

        ' The row position is reset even when records are kept, so any earlier position no longer
        ' applies.
        If ClearRecords Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.All
                ' The condition IVRCallID > 0 loads every stored call, and Value is ignored here.
                db.DBSelectQuery(ClearRecords, _ds, da, "IVRCallID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            Case DBFindEnum.ByID
                db.DBSelectQuery(ClearRecords, _ds, da, "IVRCallID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

        End Select
    End Function
#End Region

#Region "IBindingList Implementation"
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read returns a new wrapper around the same row. When a filter is active, index counts
    ''' positions in FilteredRows rather than in the table.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As IVRCall
        Get
            If Not _bFilterActive Then
                Dim row As clDatabase.dsIVRCalls.IVRCallsRow = _table.Item(index)
                Return New IVRCall(row)
            Else
                Dim row As clDatabase.dsIVRCalls.IVRCallsRow = FilteredRows(index)
                Dim result As New IVRCall(row)
                FilteredRows(index) = row
                Return result
            End If
        End Get
        Set(ByVal Value As IVRCall)
            ' Replacing an item is not supported, and any assignment throws.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As IVRCall)
        ' The exact type check rejects subclasses of IVRCall. A row of another table is copied in;
        ' a row of this list's table is already in it.
        If value.GetType Is GetType(IVRCall) Then
            ' A call from NewIVRCall already sits in _table, so neither branch runs for it.
            If value.DataRow.RowState = DataRowState.Detached Then
                _table.AddIVRCallsRow(value.DataRow)
            ElseIf value.DataRow.Table IsNot _table Then
                _table.ImportRow(value.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, IVRCall))
    End Sub

    Public Overloads Overrides Function Remove(ByVal value As IVRCall) As Boolean
        ' Removal is refused while a filter is active, because indexes and rows may then refer to
        ' the filtered set.
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim rowTarget As clDatabase.dsIVRCalls.IVRCallsRow
        ' Matches on IVRCallID, so any wrapper of the same row works. The row is taken out of the
        ' table outright rather than marked Deleted. If no row matches, the function returns
        ' False.
        For Each rowTarget In _table.Rows
            If rowTarget.IVRCallID = value.IVRCallID Then
                _table.Rows.Remove(rowTarget)
                Return True
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of IVRCall)
        Return New IVRCallsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of IVRCall)
        Return New IVRCallsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Class IVRCallsEnumerator
        Implements IEnumerator(Of IVRCall)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As IVRCallList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' A locked enumerator copies the current rows that match filter and sort when it is
        ''' created, so later changes to the table do not move it. An unlocked one ignores filter
        ''' and sort and reads the parent list at each step.
        ''' </summary>
        Public Sub New(ByVal table As clDatabase.dsIVRCalls.IVRCallsDataTable, ByVal ParentList As IVRCallList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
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

        Public ReadOnly Property Current() As IVRCall Implements System.Collections.Generic.IEnumerator(Of IVRCall).Current
            Get
                If _IsLocked Then
                    ' Valid only after MoveNext has returned True; at the starting position of -1
                    ' this read throws.
                    Dim row As clDatabase.dsIVRCalls.IVRCallsRow = _rows(_iCurrentRow)
                    Dim Item As New IVRCall(row)
                    _rows(_iCurrentRow) = row
                    Return Item
                Else
                    If _ParentList.IsFilterActive Then
                        Dim row As clDatabase.dsIVRCalls.IVRCallsRow = _ParentList.FilteredRows(_iCurrentRow)
                        Dim Item As New IVRCall(row)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return Item
                    Else
                        ' With no filter active, the index maps straight to a table row in storage
                        ' order.
                        Dim row As clDatabase.dsIVRCalls.IVRCallsRow = _ParentList._table(_iCurrentRow)
                        Return New IVRCall(row)
                    End If
                End If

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
                ' The unlocked bound is the parent's Count at each step, so items added or removed
                ' during enumeration change how many are visited.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Returns to the position before the first item, so the next MoveNext starts over.
            _iCurrentRow = -1
        End Sub

    End Class

#End Region
End Class
