' Stores detail rows that belong to pending exports, each with an attempt date, a success flag and
' response text, keyed to a PendingExportID. PendingExportDetail wraps one typed row of
' dsPendingExportDetails, either a row it creates or one supplied by PendingExportDetailList, and
' its properties read and write that row. PendingExportDetailList owns one dataset and fills it
' through DBFind against the PendingExportDetails adapter. It hands out wrappers through Item and
' its enumerators, while NewPendingExport places a new row straight into that dataset.
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports clDatabase

Public Class PendingExportDetail
    Inherits TableBase

    ''' <summary>
    ''' The row that every property reads and writes; it is also given to TableBase as _Baserow, so
    ''' both work on one row.
    ''' </summary>
    Protected _row As dsPendingExportDetails.PendingExportsDetailsRow

    ''' <summary>
    ''' Creates a standalone record in a dataset of its own, not tied to any list.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        MyBase.NewPrep()

        Dim ds As New dsPendingExportDetails
        NewData(ds)

        MyBase.NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without copying it, so property sets change that row in place.
    ''' </summary>
    Public Sub New(ByRef row As dsPendingExportDetails.PendingExportsDetailsRow)
        MyBase.new()
        MyBase.NewPrep()

        _row = row
        _Baserow = _row

        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new row to the supplied dataset; PendingExportDetailList.NewPendingExport uses this
    ''' to put new details into its own table.
    ''' </summary>
    Public Sub New(ByRef ds As dsPendingExportDetails)
        MyBase.new()
        MyBase.NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Defaults are filled in before the row is added to the table: attempt date 1/1/1900,
    ''' PendingExportID 0, Success False and an empty Response.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsPendingExportDetails)
        _row = ds.PendingExportsDetails.NewPendingExportsDetailsRow
        _row.PendingExportAttemptDate = #1/1/1900#
        _row.PendingExportID = 0
        _row.Success = False
        _row.Response = String.Empty
        _Baserow = _row

        ds.PendingExportsDetails.AddPendingExportsDetailsRow(_row)
    End Sub

#Region " Properties "

    ''' <summary>
    ''' The key has a setter, so callers can overwrite it; the list's Remove finds rows by matching
    ''' this value.
    ''' </summary>
    Public Property PendingExportDetailID() As Integer
        Get
            Return _row.PendingExportDetailID
        End Get
        Set(ByVal value As Integer)
            _row.PendingExportDetailID = value
        End Set
    End Property
    Public Property PendingExportID() As Integer
        Get
            Return _row.PendingExportID
        End Get
        Set(ByVal value As Integer)
            _row.PendingExportID = value
        End Set
    End Property

    Public Property PendingExportAttemptDate() As DateTime
        Get
            Return _row.PendingExportAttemptDate
        End Get
        Set(ByVal value As DateTime)
            _row.PendingExportAttemptDate = value
        End Set
    End Property

    Public Property Success() As Boolean
        Get
            Return _row.Success
        End Get
        Set(ByVal value As Boolean)
            _row.Success = value
        End Set
    End Property

    Public Property Response() As String
        Get
            Return _row.Response
        End Get
        Set(ByVal value As String)
            _row.Response = value
        End Set
    End Property

#End Region

    Public Enum ExportTypeEnum
        Unknown
    End Enum

#Region " Database Functions "

    ''' <summary>
    ''' No checks are made here, so any combination of values is accepted.
    ''' </summary>
    Protected Overrides Sub Validate()

    End Sub

    ''' <summary>
    ''' Rows are saved through TableBase.DBSaveHandler with the PendingExportDetails adapter from
    ''' the global settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        MyBase.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PendingExportDetails.DataAdapter, rows)
    End Sub

#End Region


End Class

''' <summary>
''' List backed by its own dsPendingExportDetails; each item is rebuilt as a wrapper over a table
''' row on every access.
''' </summary>
Public Class PendingExportDetailList
    Inherits TableCollectionBase(Of PendingExportDetail)

    Protected _ds As New dsPendingExportDetails
    Protected _table As dsPendingExportDetails.PendingExportsDetailsDataTable = _ds.PendingExportsDetails

    Public Sub New()
        Dim col As DataColumn
        ' As in the other lists, new local rows are numbered -1, -2, and so on, which keeps them
        ' apart from positive keys; only the first AutoIncrement column is changed.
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

    ''' <summary>
    ''' The returned detail's row is already part of this list's table.
    ''' </summary>
    Public Function NewPendingExport() As PendingExportDetail
        Return New PendingExportDetail(_ds)
    End Function

    Public Enum DBFindEnum
        ByPendingExportID
    End Enum
    ''' <summary>
    ''' The short form never clears, so repeated calls add up the detail rows of several pending
    ''' exports.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        Return DBFind(False, Type, Value)
    End Function
    ''' <summary>
    ''' Adds a PendingExportID equality test to the global Database object and selects into _ds with
    ''' the PendingExportDetails adapter; any other Type throws before querying.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim sdb As clDatabase.Database = Globals.GlobalSettings.Database
        Dim sda As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PendingExportDetails.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByPendingExportID
                sdb.AddSelectParameter("PendingExportID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)

            Case Else
                Throw New Exception("Unhandled Single Parameter RestrictionOverride Query")
        End Select
        sdb.DBSelectQuery(ClearRecords, _ds, sda)

    End Function
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        Dim sdb As clDatabase.Database = Globals.GlobalSettings.Database
        Dim sda As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PendingExports.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        Select Case Type
            Case Else
                Throw New Exception("Unhandled multi parameter RestrictionOverride Query")
        End Select
    End Function
    Public Enum FindEnum
        PendingExportDetailID
    End Enum
    '''<summary>
    ''' Returns a PendingExport object based on values in the list. 
    ''' </summary>
    '''<param name="Type">Type of identification being used</param>
    '''<param name="Value">Value to find the object with</param>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PendingExport
        Dim restrs() As dsPendingExports.PendingExportsRow
        Select Case Type
            Case FindEnum.PendingExportDetailID
                restrs = _table.Select("PendingExportDetailID = " & Value.ToString)
            Case Else
        End Select
        If restrs.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restriction overrides found with the same identifier.")
        End If
        If restrs.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New PendingExport(restrs(0))
        End If
    End Function

    ''' <summary>
    ''' Lets TableCollectionBase reach items by index through this class's Item property.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Returns a new wrapper over the row at index each time. While a filter is active, index
    ''' counts within FilteredRows.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As PendingExportDetail
        Get
            If Not _bFilterActive Then
                Dim row As dsPendingExportDetails.PendingExportsDetailsRow = _table.Item(index)
                Return New PendingExportDetail(row)
            Else
                With Me.FilteredRows
                    Dim row As dsPendingExportDetails.PendingExportsDetailsRow = Me.FilteredRows(index)
                    Dim itm As New PendingExportDetail(row)
                    .Item(index) = row
                    Return itm
                End With
            End If
        End Get
        Set(ByVal value As PendingExportDetail)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Only the exact PendingExportDetail type passes the GetType check, so a subclass is rejected
    ''' with "Bad data type". The wrapper's own row is the one added to this table.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As PendingExportDetail)
        If value.GetType Is GetType(PendingExportDetail) Then
            _table.AddPendingExportsDetailsRow(CType(value.DataRow, dsPendingExportDetails.PendingExportsDetailsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, PendingExportDetail))
    End Sub
    ''' <summary>
    ''' Refused while a filter is active. The method scans for the first row with the same
    ''' PendingExportDetailID and removes it from the table rather than marking it Deleted, and
    ''' returns False when no row matches. Returning straight after the removal stops the loop from
    ''' continuing over the changed row collection.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As PendingExportDetail) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim Row As dsPendingExportDetails.PendingExportsDetailsRow
        For Each Row In _table.Rows
            If Row.PendingExportDetailID = value.PendingExportDetailID Then
                _table.Rows.Remove(Row)
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Both enumerators use the current filter and sort; the locked one also fixes the row set at
    ''' creation and reads only CurrentRows.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PendingExportDetail)
        Return New PendingExportDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PendingExportDetail)
        Return New PendingExportDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' A locked enumerator over a row state chosen by the caller, for example
    ''' DataViewRowState.Added for rows added since the last AcceptChanges.
    ''' </summary>
    Public Overloads Function GetLockedEnumeratorView(View As DataViewRowState) As IEnumerator
        Return New PendingExportDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function


    Public Class PendingExportDetailEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PendingExportDetail)

        ''' <summary>
        ''' Starts at -1, so MoveNext must run once before Current is read.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        ''' <summary>
        ''' Underlying list this enumerator is enumerating. Only needed when locked enumerator requested
        ''' </summary>
        Private _ParentList As PendingExportDetailList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of PendingExportDetail).Dispose

        End Sub

        Public Sub New(ByVal table As dsPendingExportDetails.PendingExportsDetailsDataTable, ByVal ParentList As PendingExportDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, View As DataViewRowState)
            If IsLocked Then
                ' The View argument decides which row versions the snapshot takes; the unlocked
                ' path ignores it.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public ReadOnly Property Current() As PendingExportDetail Implements System.Collections.Generic.IEnumerator(Of PendingExportDetail).Current
            Get
                If _IsLocked Then
                    With _rows
                        Dim row As dsPendingExportDetails.PendingExportsDetailsRow = _rows(_iCurrentRow)
                        Dim item As New PendingExportDetail(row)
                        .Item(_iCurrentRow) = row
                        Return item
                    End With
                Else
                    ' The unlocked path asks the parent each time, so it follows filter changes
                    ' made during the loop.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Dim row As dsPendingExportDetails.PendingExportsDetailsRow = _ParentList.FilteredRows(_iCurrentRow)
                            Dim item As New PendingExportDetail(row)
                            .Item(_iCurrentRow) = row
                            Return item
                        End With
                    Else
                        Dim row As dsPendingExportDetails.PendingExportsDetailsRow = _ParentList._table.Item(_iCurrentRow)
                        Return New PendingExportDetail(row)
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of PendingExportDetail).MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' This is compared with the parent's live Count, so the end of the loop moves if
                ' rows are added or removed.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If

        End Function

        ''' <summary>
        ''' Only the position is reset; a locked enumerator keeps its original snapshot.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of PendingExportDetail).Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
