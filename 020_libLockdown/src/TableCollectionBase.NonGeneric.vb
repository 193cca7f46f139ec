' Wraps a DataSet and one DataTable as a list-like component whose rows derived classes expose as
' items, and adds a sortable, filtered snapshot of those rows. ActivateFilter builds the snapshot,
' and Count, CopyTo, RemoveAt and FilteredRows read it while the filter is active, and the table
' otherwise. DBUpdate runs inside a shared database transaction, enumerates the collection's items
' and writes each dirty one back, then commits or rolls back. Enumeration, Add, Remove and item
' lookup rely on derived classes, since the base versions throw or return Nothing.
Option Explicit On

Imports System
Imports System.Data
Imports System.Collections
Imports System.ComponentModel

Imports clDatabase

Public Class TableCollectionBase
    Implements IList
    Implements IComponent

    ''' <summary>
    ''' Raised only by Dispose; the base class releases nothing else.
    ''' </summary>
    Event Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IComponent.Disposed
    ''' <summary>
    ''' BeforeUpdate and AfterUpdate are both raised inside DBUpdate's transaction, so an exception
    ''' in a handler rolls the whole save back.
    ''' </summary>
    Event BeforeUpdate()
    Event AfterUpdate()

    '***** Start of virtuals section.  Do not modify in any non derived classes.
    Protected Friend _Baseds As DataSet

    Protected _Basetable As DataTable
    Protected _Baseview As DataView
    ''' <summary>
    ''' Snapshot from DataTable.Select taken when the filter was last activated or refreshed; later
    ''' table changes do not appear in it until RefreshFilter runs.
    ''' </summary>
    Protected _BaseFilterRows() As DataRow

    Protected _iCurrentRow As Integer
    Protected _sCurrentSort As String = ""
    Protected _sCurrentFilter As String = ""
    Protected _sLastFilter As String = ""
    Protected _bFilterActive As Boolean
    Protected _bFilterUpdatesAllowed As Boolean = False
    ''' <summary>
    ''' Copied onto every dirty item before it is saved in DBUpdate; defaults to True.
    ''' </summary>
    Protected _DBSaveReload As Boolean = True

    Private m_curSite As ISite

    Public Property Site() As ISite Implements IComponent.Site
        Get
            Return m_curSite
        End Get
        Set(ByVal Value As ISite)
            m_curSite = Value
        End Set
    End Property

    '* Zero-th level constructor.  Does nothing special or unique.  Only enables us to have a default new
    Public Sub New(ByVal Container As IContainer)
        MyBase.New()

        ' Registering with the container lets the container dispose this component along with its
        ' other members.
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub


    Protected Overridable Sub Dispose() Implements IDisposable.Dispose
        RaiseEvent Disposed(Me, System.EventArgs.Empty)
    End Sub

    Public ReadOnly Property BaseDataset() As DataSet
        Get
            Return _Baseds
        End Get
    End Property

    Protected Property Basetable() As DataTable
        Get
            Return Me._Basetable
        End Get
        Set(ByVal SetValue As DataTable)
            _Basetable = SetValue
        End Set
    End Property

    ''' <summary>
    ''' Rows matching the filter are appended to the first table of ds, which must already exist;
    ''' ImportRow copies values and row state, so the source table is left unchanged.
    ''' </summary>
    Public Sub CopyInto(ByRef ds As DataSet, ByVal filter As String, Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
        Dim rSelect() As DataRow
        Dim row As DataRow

        rSelect = _Basetable.Select(filter, "", RowState)

        For Each row In rSelect
            ds.Tables(0).ImportRow(row)
        Next
    End Sub

    Public Sub CopyInto(ByRef ds As DataSet, ByVal filter As String, ByVal sort As String, Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
        Dim rSelect() As DataRow
        Dim row As DataRow

        rSelect = _Basetable.Select(filter, sort, RowState)

        For Each row In rSelect
            ds.Tables(0).ImportRow(row)
        Next
    End Sub

    Public Sub ImportRow(ByVal DataRow As DataRow)
        BaseDataset.Tables(0).ImportRow(DataRow)
    End Sub

    Public Sub CopyInto(ByRef ds As DataSet, ByVal filter As String, ByVal SelectRows As Boolean, ByVal RowState As DataViewRowState)
        Dim rSelect() As DataRow
        Dim row As DataRow

        rSelect = _Basetable.Select(filter, "", RowState)

        For Each row In rSelect
            ds.Tables(0).ImportRow(row)
        Next
    End Sub

    ''' <summary>
    ''' ImportRow adds a copy of row, so later edits to the passed row do not reach this table.
    ''' </summary>
    Public Sub AddRow(ByRef row As DataRow)
        _Basetable.ImportRow(row)
    End Sub

    ''' <summary>
    ''' Rows.Remove drops the row outright rather than leaving it as Deleted, so IsDirty and
    ''' DBUpdate never see the removal.
    ''' </summary>
    Public Sub RemoveRow(ByRef row As DataRow)
        _Basetable.Rows.Remove(row)
    End Sub

    ''' <summary>
    ''' The outgoing filter is kept as PreviousFilter. Example: activating "A" then "B" leaves
    ''' PreviousFilter "A"; after DeactivateFilter, activating "C" leaves PreviousFilter "" because
    ''' deactivation cleared the current filter.
    ''' </summary>
    Public Function ActivateFilter(ByVal filter As String, ByVal sort As String, Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
        _sCurrentSort = sort
        _sLastFilter = _sCurrentFilter
        _sCurrentFilter = filter
        _BaseFilterRows = _Basetable.Select(_sCurrentFilter, _sCurrentSort, RowState)
        _bFilterActive = True

        Return Nothing
    End Function

    Public Function Compute(ByVal Expression As String, ByVal Filter As String) As Object
        Dim objRetVal As Object
        If Filter Is Nothing Then
            Filter = ""
        End If
        ' A Nothing filter was turned into "" above so Compute applies to all rows.
        objRetVal = Basetable.Compute(Expression, Filter)

        ' Aggregates over no matching rows give DBNull; for example Sum over an empty selection
        ' returns the Integer 0 here instead.
        If IsDBNull(objRetVal) Then
            objRetVal = 0
        End If

        Return objRetVal
    End Function

    Public Sub GetFilterSettings(ByRef filter As String, ByRef sort As String)
        filter = _sCurrentFilter
        sort = _sCurrentSort
    End Sub

    ''' <summary>
    ''' Re-selects with the stored filter and sort, but leaves _bFilterActive as it is.
    ''' </summary>
    Public Function RefreshFilter(Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows) As Object
        _BaseFilterRows = _Basetable.Select(_sCurrentFilter, _sCurrentSort, RowState)

        Return Nothing
    End Function

    Public Function DeactivateFilter()
        _sCurrentSort = ""
        _sCurrentFilter = ""
        If Not (_BaseFilterRows Is Nothing) Then
            ' Array.Clear only sets the entries to Nothing; the array keeps its length, which
            ' matters only once a filter is active again.
            Array.Clear(_BaseFilterRows, 0, _BaseFilterRows.Length)
        End If
        _bFilterActive = False
        Return Nothing
    End Function

    Public Function FilterUpdateEnable()
        _bFilterUpdatesAllowed = True
        Return Nothing
    End Function

    Public ReadOnly Property PreviousFilter() As String
        Get
            Return _sLastFilter
        End Get
    End Property

    Public ReadOnly Property FilteredRows() As DataRow()
        Get
            If _bFilterActive Then
                Return _BaseFilterRows
            Else
                ' Guards callers from reading a stale snapshot after DeactivateFilter or Clear.
                Throw New Exception("Filter rows accessed without an active filter.")
            End If
        End Get
    End Property

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Dim dtr As DataRow

            For Each dtr In _Basetable.Rows
                ' True as soon as any row is Added, Modified or Deleted.
                If Not (dtr.RowState = DataRowState.Unchanged) And Not (dtr.RowState = DataRowState.Detached) Then
                    Return True
                End If
            Next

            Return False
        End Get
    End Property

    Public ReadOnly Property IsFieldModified(ByVal FieldName As String) As Boolean
        Get
            Dim dtr As DataRow

            For Each dtr In _Basetable.Rows
                ' Added rows lack an Original version and Deleted rows lack a Current one, so only
                ' existing, undeleted rows are compared; Object.Equals treats two DBNull values as
                ' equal.
                If dtr.HasVersion(DataRowVersion.Current) AndAlso dtr.HasVersion(DataRowVersion.Original) AndAlso Not Object.Equals(dtr(FieldName, DataRowVersion.Current), dtr(FieldName, DataRowVersion.Original)) Then
                    Return True
                End If
            Next

            Return False
        End Get
    End Property

    Public Property DBSaveReload() As Boolean
        Get
            Return _DBSaveReload
        End Get
        Set(ByVal SetValue As Boolean)
            _DBSaveReload = SetValue
        End Set
    End Property

    Public Overridable Function ExportToXML(ByVal FileName As String)
        Dim objXFFSFromString As New TFFileFromString

        objXFFSFromString.FileName = FileName
        ' The whole DataSet, all tables included, is written as XML without schema.
        objXFFSFromString.FileContents = _Baseds.GetXml()
        objXFFSFromString.ExportFile(Nothing)

        Return Nothing
    End Function

    Protected Overridable Function DBUpdatePrep() As Object
        Return Nothing
    End Function

    Protected Overridable Function DBUpdatePost() As Object
        Return Nothing
    End Function

    Public Overridable Function DBUpdate() As Object
        Dim db As Database
        Dim gsSettings As New GlobalSettings
        ' The database comes from the shared GlobalSettings.Database property, not from the
        ' gsSettings instance.
        db = GlobalSettings.Database
        Dim dsX As New DataSet
        Dim i As Integer
        Dim tbItem As TableBase
        Try
            ' Joining the transaction before the hooks and events lets them take part in the same
            ' commit or rollback.
            db.JoinTransaction()

            RaiseEvent BeforeUpdate()
            DBUpdatePrep()

            '* Remove the primary key constraint on the table.
            '* (When updating the table with Sales / Purchase Order data, the primary key becomes out of order and reports
            '*  gaps in the key sequence.  Thus a key constraint violation error is increasingly probable.)
            _Basetable.Constraints.Clear()

            ' For Each calls this object's GetEnumerator, so a derived class must override it to
            ' yield TableBase items, or the save fails and rolls back.
            For Each tbItem In Me
                If tbItem.IsDirty Then
                    tbItem.DBSaveReload = _DBSaveReload
                    ' New items are inserted and existing ones updated; clean items are skipped.
                    If tbItem.IsNew Then
                        tbItem.DBNew(Nothing)
                    Else
                        tbItem.DBUpdate(Nothing)
                    End If
                End If
            Next

            DBUpdatePost()
            RaiseEvent AfterUpdate()
            db.CommitTransaction()

        Catch e As Exception
            db.RollbackTransaction()
            ' The innermost exception is rethrown, so callers see the root cause rather than any
            ' wrapping exceptions.
            Throw e.GetBaseException
        End Try

        Return Nothing
    End Function

    Public ReadOnly Property IsFixedSize() As Boolean Implements IList.IsFixedSize
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements IList.IsReadOnly
        Get
            Return False
        End Get
    End Property

    Public Sub Clear() Implements IList.Clear
        ' Clearing the DataSet empties every table in it; the filter state is reset as well, but
        ' PreviousFilter keeps its value.
        _Baseds.Clear()

        _sCurrentFilter = ""
        _sCurrentSort = ""
        If Not (_BaseFilterRows Is Nothing) Then
            Array.Clear(_BaseFilterRows, 0, _BaseFilterRows.Length)
        End If
        _bFilterActive = False
    End Sub

    Public Function Contains(ByVal value As Object) As Boolean Implements IList.Contains
        Return False
    End Function

    Public Function IndexOf(ByVal value As Object) As Integer Implements IList.IndexOf
        Return 0
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements IList.Insert
        ' The index is ignored; placement is left to the derived Add.
        Add(value)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer) Implements IList.RemoveAt
        If _bFilterActive Then
            ' With a filter active the index is a position in the snapshot; the removed row stays
            ' in the snapshot, so Count does not drop until RefreshFilter runs.
            _Basetable.Rows.Remove(_BaseFilterRows(index))

        Else
            _Basetable.Rows.RemoveAt(index)
        End If
    End Sub

    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Return _Basetable.Rows.SyncRoot
        End Get
    End Property

    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            If _bFilterActive Then
                ' Counts the snapshot as it was at the last activation or refresh.
                Return _BaseFilterRows.Length
            Else
                Return _Basetable.Rows.Count
            End If
        End Get
    End Property

    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        If _bFilterActive Then
            _BaseFilterRows.CopyTo(array, index)
        Else
            _Basetable.Rows.CopyTo(array, index)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing unless a derived class overrides it to build an item for the row at index.
    ''' </summary>
    Protected Overridable ReadOnly Property ChildItem(ByVal index As Integer)
        Get
            Return Nothing
        End Get
    End Property
    Default Public Property Item(ByVal index As Integer) As Object Implements IList.Item
        Get
            ' Zero and negative indexes both go to ChildItem(0); for example Item(-3) returns the
            ' same as Item(0).
            If index > 0 Then
                Return ChildItem(index)
            Else
                Return ChildItem(0)

            End If
        End Get
        Set(ByVal Value As Object)
        End Set
    End Property

    Public Overridable Function Add(ByVal value As Object) As Integer Implements IList.Add
        Throw New ApplicationException("Add not overriden by child class.")
    End Function

    Public Overridable Sub Remove(ByVal value As Object) Implements IList.Remove
        Throw New ApplicationException("Remove not overriden by child class.")

    End Sub
    Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Throw New ApplicationException("GetEnumerator not overriden by child class.")
    End Function

    ''' <summary>
    ''' Derived classes supply this enumerator; the base version throws.
    ''' </summary>
    Public Overridable Function GetLockedEnumerator() As IEnumerator
        Throw New ApplicationException("GetLockedEnumerator not overridden by child class.")
    End Function

    Public ReadOnly Property IsFilterActive() As Boolean
        Get
            Return _bFilterActive
        End Get
    End Property

End Class
