' Holds VendorDetail records in one dataset owned by the list, with DBFind loading that table
' through the shared database adapter. Item and the enumerator build a fresh VendorDetail around a
' row on every access, so edits made through them land directly in the table. When a filter is
' active, indexes refer to FilteredRows instead of the whole table. Rows created locally get
' negative IDs, so they stay apart from the positive IDs that DBFind's All query loads.
Imports clDatabase

''' -----------------------------------------------------------------------------
''' Project	 : libLockdown
''' Class	 : VendorDetailList
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' This class is a collection of VendorDetail objects.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class VendorDetailList
    Inherits TableCollectionBase(Of VendorDetail)

  Public Enum DBFindEnum
    ByID = 1
    All = 2
    ByEntityID = 3
  End Enum

  ''' <summary>
  ''' The list owns this dataset; _table is its VendorDetails table, and every wrapper handed out
  ''' points into it.
  ''' </summary>
  Protected _ds As New dsVendorDetails
  Protected _table As dsVendorDetails.VendorDetailsDataTable = _ds.VendorDetails

  Public Sub New()

    Dim dcAutoInc As DataColumn
    ' Only the first autoincrement column of the first table is changed; with seed and step -1,
    ' new local rows get -1, -2, -3 and so on.
    For Each dcAutoInc In _ds.Tables(0).Columns
      If dcAutoInc.AutoIncrement Then
        dcAutoInc.AutoIncrementSeed = -1
        dcAutoInc.AutoIncrementStep = -1
        Exit For
      End If
    Next

    ' Registers the dataset and table with the base collection, which works on them for filtering
    ' and counting.
    _Baseds = _ds
    Basetable = _table
  End Sub

  Public Function NewVendorDetail() As VendorDetail
    ' The row is added to this list's own dataset, so it is part of the list immediately.
    Return New VendorDetail(_ds)
  End Function

  Public Sub DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
    Dim oData As Database = libLockdown.Globals.GlobalSettings.Database
    Dim oAdapter As IDbDataAdapter = libLockdown.Globals.GlobalSettings.Database.TableAdapters.VendorDetails.DataAdapter

    ' Existing rows are cleared and the row cursor reset first, so each search replaces the
    ' previous contents.
    Call Clear()
    _iCurrentRow = 0


    Select Case Type
      Case DBFindEnum.ByID
        oData.DBSelectQuery(True, _ds, oAdapter, "DetailID", Value, SearchParameter.ParamTestEnum.Equal)

      Case DBFindEnum.All
        ' All ignores Value and selects every row whose DetailID is greater than 0, so negative
        ' local IDs never match.
        oData.DBSelectQuery(True, _ds, oAdapter, "DetailID", "0", SearchParameter.ParamTestEnum.GreaterThan)

      Case DBFindEnum.ByEntityID
        oData.DBSelectQuery(True, _ds, oAdapter, "EntityID", Value, SearchParameter.ParamTestEnum.Equal)

    End Select

  End Sub

#Region "Base Members"
  Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
    Get
      Return Me.Item(index)
    End Get
  End Property

  ''' <summary>
  ''' Each read builds a new wrapper; with a filter active, index counts positions in FilteredRows,
  ''' not in the table.
  ''' </summary>
  Public Overloads Property Item(ByVal index As Integer) As VendorDetail
    Get
      If Not _bFilterActive Then
        Return New VendorDetail(_table(index))
      Else
        Return New VendorDetail(FilteredRows(index))
      End If
    End Get
    Set(ByVal Value As VendorDetail)
      Throw New Exception("Item Set NOT IMPLEMENTED")
    End Set
  End Property

  Public Overrides Sub Add(ByVal value As VendorDetail)

    ' The exact-type check rejects subclasses of VendorDetail as well as other types.
    If value.GetType Is GetType(VendorDetail) Then
      ' ImportRow adds a copy of a row from another table, so later edits to the passed object do
      ' not reach the list; a row already in this table is left as is.
      If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)
    Else
      Throw New Exception("Bad data type")
    End If

  End Sub

  Public Overrides Sub Remove(ByVal value As Object)
    Remove(CType(value, VendorDetail))
  End Sub

  Public Overrides Function Remove(ByVal value As VendorDetail) As Boolean
    ' Removal is refused while a filter is active.
    If _bFilterActive Then
      Throw New Exception("Remove attempted with filter active")
    End If

    Dim rw As dsVendorDetails.VendorDetailsRow
    ' A linear search by DetailID; returning right after Rows.Remove avoids continuing to iterate
    ' a collection that just changed.
    For Each rw In _table.Rows
      If rw.DetailID = value.DetailID Then
        ' Rows.Remove takes the row out of the table instead of marking it deleted.
        _table.Rows.Remove(rw)
        Return True
      End If
    Next

    ' False means no row carried that DetailID.
    Return False
  End Function

  Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of VendorDetail)
    ' Unlocked: reads the parent's table live, so rows added or removed during the loop change
    ' what is visited.
    Return New VendorDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
  End Function

  Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of VendorDetail)
    ' Locked: takes a snapshot of the filtered, sorted rows when the enumerator is created.
    Return New VendorDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
  End Function

#Region "Enumerator Class"
  ''' <summary>
  ''' In locked mode the enumerator walks its own snapshot; otherwise each step asks the parent list
  ''' for the row at the current index.
  ''' </summary>
  Public Class VendorDetailEnumerator
    Implements System.Collections.Generic.IEnumerator(Of VendorDetail)

    ''' <summary>
    ''' Starts before the first row, so the first MoveNext moves to index 0.
    ''' </summary>
    Private _iCurrentRow As Integer = -1
    Private _ParentList As VendorDetailList
    Private _rows As List(Of DataRow)
    Private _IsLocked As Boolean

    Public Sub Dispose() Implements System.IDisposable.Dispose
      'For what we have here we don't need to do much.
    End Sub

    Public Sub New(ByVal table As dsVendorDetails.VendorDetailsDataTable, ByVal ParentList As VendorDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)

      If IsLocked Then
        ' Select applies the filter and sort and skips deleted rows; the sort only has an effect
        ' in locked mode.
        _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
        _IsLocked = IsLocked
      End If

      _ParentList = ParentList

    End Sub

#Region "Self Methods (with specified type)"
    ReadOnly Property Current() As VendorDetail Implements System.Collections.Generic.IEnumerator(Of VendorDetail).Current
      Get
        If _IsLocked Then
          Return New VendorDetail(_rows(_iCurrentRow))
        Else
          ' IsFilterActive is checked again on every read, so a filter changed mid-loop switches
          ' between FilteredRows and the table.
          If _ParentList.IsFilterActive Then
            Return New VendorDetail(_ParentList.FilteredRows(_iCurrentRow))
          Else
            Return New VendorDetail(_ParentList._table(_iCurrentRow))
          End If
        End If
      End Get
    End Property

#End Region


#Region "Base Methods"

    Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
      Get
        Return Me.Current
      End Get
    End Property

    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext

      _iCurrentRow += 1
      If Me._IsLocked Then
        If _iCurrentRow > _rows.Count - 1 Then Return False Else Return True
      Else
        ' The parent's Count is read again each step. With 3 rows, the third call leaves the index
        ' at 2 and returns True; the fourth makes it 3, which exceeds 2 and returns False.
        If _iCurrentRow > _ParentList.Count - 1 Then Return False Else Return True
      End If

    End Function

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
      ' Back to -1 so the next MoveNext starts again at the first row.
      _iCurrentRow = -1
    End Sub

#End Region
  End Class
#End Region
#End Region

End Class
