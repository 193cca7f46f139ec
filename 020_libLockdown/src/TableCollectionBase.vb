Option Explicit On

Imports System.ComponentModel
Imports clDatabase

''' <summary>
''' Presents one DataTable as a list of T, with derived classes building the items from rows. With a
''' filter active, Count, indexing and enumeration use a row snapshot instead of the table.
''' </summary>
Public Class TableCollectionBase(Of T As TableBase)
	Implements System.Collections.IList, System.Collections.Generic.IList(Of T), IEnumerable(Of T), ICollection, ICollection(Of T), IComponent

	Protected _Baseds As DataSet

	Protected _Basetable As DataTable
	''' <summary>
	''' The datatable that the collection pulls its data from and returns modifications to.
	''' </summary>
	Protected Property Basetable() As DataTable
		Get
			Return _Basetable
		End Get
		Set(ByVal Value As DataTable)
			_Basetable = Value
		End Set
	End Property

	Protected _Baseview As DataView

	''' <summary>
	''' Filled by ActivateFilter and RefreshFilter. Rows added or changed afterwards are not
	''' reflected until RefreshFilter runs again.
	''' </summary>
	Protected _BaseFilterRows() As DataRow
	''' <summary>
	''' When iterating through the collection, this is the index into the collection of the record being read.
	''' </summary>
	Protected _iCurrentRow As Integer

	Protected _sCurrentSort As String = ""
	Protected _sCurrentFilter As String = ""
	Protected _sLastFilter As String = ""
	Protected _bFilterActive As Boolean

	Protected _bFilterUpdatesAllowed As Boolean = False

	''' <summary>
	''' When performing a database save, should the rows be reloaded from
	''' the database?
	''' </summary>
	Protected _DBSaveReload As Boolean = True

	Private m_curSite As ISite
	''' <summary>
	''' Registering with the container lets the container dispose this collection along with its
	''' other components.
	''' </summary>
	Public Sub New(ByVal Container As IContainer)
		Container.Add(Me)
	End Sub

	Public Sub New()
		' Parameterless constructor required for GenericListTemplate.  When creating
		' child classes, call one of the other constructors.
	End Sub

	Protected Overridable Sub Dispose()
		RaiseEvent Disposed(Me, System.EventArgs.Empty)
	End Sub

	Private Sub System_IDisposable_Dispose() Implements System.IDisposable.Dispose
		Dispose()
	End Sub

	Public Event Disposed As System.EventHandler Implements System.ComponentModel.IComponent.Disposed

	Public Property Site() As ISite Implements System.ComponentModel.IComponent.Site
		Get
			Return m_curSite
		End Get
		Set(ByVal Value As ISite)
			m_curSite = Value
		End Set
	End Property

	''' <summary>
	''' A reference to the data contained in the collection.
	''' </summary>
	Public ReadOnly Property BaseDataset() As DataSet
		Get
			Return _Baseds
		End Get
	End Property

#Region "Table Filter Methods"

	''' <summary>
	''' Add rows to the dataset passed as the argument corresponding to the filter and row state
	''' passed to this function.
	''' </summary>
	''' <param name="ds">DataSet to copy the rows from the table to.</param>
	''' <param name="filter">SQL filter that describes the rows to copy from the table.</param>
	Public Sub CopyInto(ByVal ds As DataSet, Optional ByVal filter As String = "", Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
		' ImportRow copies each row, with its values and row state, into the first table of ds,
		' and the originals stay here. An empty filter selects every row.
		Dim rows() As DataRow = _Basetable.Select(filter, "", RowState)
		For Each dr As DataRow In rows
			ds.Tables(0).ImportRow(dr)
		Next
	End Sub

	Public Sub CopyInto(ByVal ds As DataSet, ByVal filter As String, ByVal sort As String, Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
		Dim rows() As DataRow = _Basetable.Select(filter, sort, RowState)
		For Each dr As DataRow In rows
			ds.Tables(0).ImportRow(dr)
		Next
	End Sub

	Public Sub ImportRow(ByVal DataRow As DataRow)
		BaseDataset.Tables(0).ImportRow(DataRow)
	End Sub

	Public Sub CopyInto(ByVal ds As DataSet, ByVal filter As String, ByVal SelectRows As Boolean, ByVal RowState As DataViewRowState)
		Dim rows() As DataRow = New DataRow() {}
		If SelectRows Then
			rows = _Basetable.Select(filter, "", RowState)
		End If
		For Each dr As DataRow In rows
			ds.Tables(0).ImportRow(dr)
		Next
	End Sub

	''' <summary>
	''' Imports a copy; the row passed in stays in its own table.
	''' </summary>
	Public Sub AddRow(ByRef row As DataRow)
		_Basetable.ImportRow(row)
	End Sub

	''' <summary>
	''' Detaches the row rather than marking it Deleted, so no delete for it reaches the database on
	''' save.
	''' </summary>
	Public Sub RemoveRow(ByRef row As DataRow)
		_Basetable.Rows.Remove(row)
	End Sub

	''' <summary>
	''' Activate a filter for the data contained in the collection.  The items should not
	''' be added into/removed from the collection when a filter is active.
	''' </summary>
	'''  <param name="filter">SQL filter that describes the rows to add into the collection.</param>
	Public Function ActivateFilter(Optional ByVal filter As String = "", Optional ByVal sort As String = "", Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
		' The selection is a snapshot, so call RefreshFilter after changing rows. Items should not
		' be added or removed while the filter is active.
		_sCurrentSort = sort
		_sCurrentFilter = filter
		_sLastFilter = filter
		_BaseFilterRows = _Basetable.Select(_sCurrentFilter, _sCurrentSort, RowState)
		_bFilterActive = True
	End Function

	Public Function Compute(ByVal Expression As String, ByVal Filter As String)
		Dim obj As Object

		' Nothing becomes an empty filter, which means all rows.
		If Filter Is Nothing Then Filter = ""
		obj = Basetable.Compute(Expression, Filter)

		' An aggregate over no rows yields DBNull, which is reported as 0. For example, a Sum
		' whose filter matches nothing returns 0.
		If IsDBNull(obj) Then
			obj = 0
		End If

		Return obj
	End Function


	Public Sub GetFilterSettings(ByRef filter As String, ByRef sort As String)
		filter = _sCurrentFilter
		sort = _sCurrentSort
	End Sub


	''' <summary>
	''' Re-runs the stored filter and sort but leaves the active flag as it is.
	''' </summary>
	Public Function RefreshFilter(Optional ByVal RowState As DataViewRowState = DataViewRowState.CurrentRows)
		_BaseFilterRows = _Basetable.Select(_sCurrentFilter, _sCurrentSort, RowState)
	End Function

	''' <summary>
	''' Deactivate the current filter.
	''' </summary>
	Public Function DeactivateFilter()
		_sCurrentSort = ""
		_sCurrentFilter = ""
		If _BaseFilterRows Is Nothing = False Then
			' Clears the snapshot array's entries in place. Lists already returned by FilteredRows
			' are separate copies and keep their rows.
			Array.Clear(_BaseFilterRows, 0, _BaseFilterRows.Length)
		End If
		_bFilterActive = False
	End Function

	''' <summary>
	''' This function must not be called as it removes filter updates from the audit
	''' trail.
	''' </summary>
	Public Function FilterUpdateEnable()
		_bFilterUpdatesAllowed = True
	End Function

#End Region

#Region "Table Filter Properties"

	''' <summary>
	''' Retrieve the last SQL filter passed to the collection.
	''' </summary>
	Public ReadOnly Property PreviousFilter() As String
		Get
			Return _sLastFilter
		End Get
	End Property

	''' <summary>
	''' Retrieves a list of the rows in the data set that match the current filter.
	''' </summary>
	Public ReadOnly Property FilteredRows() As List(Of DataRow)
		Get
			If _bFilterActive Then
				' Copies the snapshot on every call, so indexing through it makes one copy per
				' item read.
				Return New List(Of DataRow)(_BaseFilterRows)
			Else
				Throw New Exception("Filter rows accessed without an active filter.")
			End If
		End Get
	End Property

	''' <summary>
	''' The data contained in the collection is 'dirty' - it does not represent the data
	''' in the database.  To resolve, call DBUpdate().
	''' </summary>
	''' <remarks>
	''' To determine if a particular row is dirty, inspect the RowState property of the row,
	''' or call a dirty method on a row class (Invoice.IsDirty).
	''' </remarks>
	Public ReadOnly Property IsDirty() As Boolean
		Get
			For Each row As DataRow In _Basetable.Rows
				' Added, Modified and Deleted rows count as dirty. Removed rows are no longer in
				' Rows at all.
				If Not (row.RowState = DataRowState.Unchanged) And _
				 Not (row.RowState = DataRowState.Detached) Then
					Return True
				End If
			Next row
			Return False
		End Get
	End Property

	''' <summary>
	''' Indicates if any row in the dataset has a field of the name specified by FieldName
	''' has a value different from it's original.
	''' </summary>
	''' <param name="FieldName">Name of field to check for modification.</param>
	Public ReadOnly Property IsFieldModified(ByVal FieldName As String) As Boolean
		Get
			For Each row As DataRow In _Basetable.Rows
				' Only rows with both versions are compared. An Added row has no Original version
				' and a Deleted row has no Current one.
				If row.HasVersion(DataRowVersion.Current) AndAlso row.HasVersion(DataRowVersion.Original) AndAlso _
				 Not Object.Equals(row(FieldName, DataRowVersion.Current), row(FieldName, DataRowVersion.Original)) Then
					Return True
				End If
			Next row
			Return False
		End Get
	End Property

	''' <summary>
	'''  Controls if rows in this collection are reloaded from the database immediately
	'''  after doing an update or if the collection has to be manually refreshed.
	''' </summary>
	Public Property DBSaveReload() As Boolean
		Get
			Return _DBSaveReload
		End Get
		Set(ByVal Value As Boolean)
			_DBSaveReload = Value
		End Set
	End Property

	''' <summary>
	''' Returns true if a filter is active.
	''' </summary>
	Public ReadOnly Property IsFilterActive() As Boolean
		Get
			Return _bFilterActive
		End Get
	End Property


#End Region

#Region "Table Serialization Methods"

	''' <summary>
	''' Exports the contents of the collection to an XML file.
	''' </summary>
	''' <param name="FileName">File to export data to.</param>
	Public Overridable Function ExportToXML(ByVal FileName As String)
		Dim f As New TFFileFromString
		f.FileName = FileName
		' GetXml writes the data without schema information.
		f.FileContents = _Baseds.GetXml()
		f.ExportFile(Nothing)
	End Function

#End Region

#Region "Table Database Synchronization Methods"

	''' <summary>
	''' Called before each Update() call in DBUpdate().
	''' </summary>
	Protected Overridable Function DBUpdatePrep()
	End Function

	''' <summary>
	''' Called after each Update() call in DBUpdate().
	''' </summary>
	Protected Overridable Function DBUpdatePost()
	End Function

	''' <summary>
	''' Writes all the dirty rows in the collection to the database.
	''' </summary>
	Public Overridable Function DBUpdate()
		Dim db As Database = GlobalSettings.Database
		Dim ds As New DataSet()

		Try
			' The transaction is joined before the events and hooks run, so their database work
			' commits or rolls back with the row saves.
			db.JoinTransaction()
			RaiseEvent BeforeUpdate()
			DBUpdatePrep()

			' Remove auto-add of constraints during Update(ds) call.
			'
			' Removes the following error message:  "Failed to add to this index because it contains duplicate 
			'		values for one or more keys."  added by FillSelfRefParamSql().
			_Basetable.Constraints.Clear()

			' The constraints cleared above are not restored. Enumeration goes through the derived
			' enumerator, which follows an active filter, so only the filtered rows are saved
			' then. Each item receives this collection's DBSaveReload before it saves.
			For Each Table As T In Me
				If Table.IsDirty = True Then
					Table.DBSaveReload = _DBSaveReload
					If Table.IsNew = True Then
						Table.DBNew(Nothing)
					Else
						Table.DBUpdate(Nothing)
					End If
				End If
			Next

			DBUpdatePost()
			RaiseEvent AfterUpdate()
			db.CommitTransaction()
		Catch ex As Exception
			' Any failure undoes every save made in the transaction. The innermost exception is
			' rethrown, so messages from outer exceptions are dropped and its stack trace restarts
			' here.
			db.RollbackTransaction()
			Throw ex.GetBaseException()
		End Try

	End Function

#End Region

#Region "Table Collection Interface Methods - Generic and Non-Generic Versions"

	Public ReadOnly Property IsFixedSize() As Boolean Implements System.Collections.IList.IsFixedSize
		Get
			Return False
		End Get
	End Property

	Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.IList.IsReadOnly, System.Collections.Generic.ICollection(Of T).IsReadOnly
		Get
			Return False
		End Get
	End Property

	''' <summary>
	''' Moves the list's current row back to the first row; the rows stay.
	''' </summary>
	Public Sub Reset()
		_iCurrentRow = 0
	End Sub

	Public Sub Clear() Implements System.Collections.IList.Clear, System.Collections.Generic.ICollection(Of T).Clear
		' DataSet.Clear drops every row in every table without marking them Deleted, unsaved
		' changes included. The filter is dropped too.
		_Baseds.Clear()
		_sCurrentFilter = ""
		_sCurrentSort = ""
		If _BaseFilterRows Is Nothing = False Then
			Array.Clear(_BaseFilterRows, 0, _BaseFilterRows.Length)
		End If
		_bFilterActive = False
	End Sub

	Public Function Contains(ByVal value As Object) As Boolean Implements System.Collections.IList.Contains
		Return False
	End Function

	Public Function Contains(ByVal value As T) As Boolean Implements System.Collections.Generic.ICollection(Of T).Contains
		Return False
	End Function

	Public Function IndexOf(ByVal value As T) As Integer Implements System.Collections.Generic.IList(Of T).IndexOf
		Return 0
	End Function

	Public Function IndexOf(ByVal value As Object) As Integer Implements System.Collections.IList.IndexOf
		Return 0
	End Function

	''' <summary>
	''' The index is ignored; the value goes to Add.
	''' </summary>
	Public Sub Insert(ByVal index As Integer, ByVal value As T) Implements System.Collections.Generic.IList(Of T).Insert
		Me.Add(value)
	End Sub

	Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements System.Collections.IList.Insert
		Me.Add(value)
	End Sub

	Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.Generic.IList(Of T).RemoveAt, System.Collections.IList.RemoveAt
		If _bFilterActive Then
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

	Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count, System.Collections.Generic.ICollection(Of T).Count
		Get
			If _bFilterActive Then
				' This is the snapshot's length, which can differ from the table once rows change.
				Return _BaseFilterRows.Length
			Else
				Return _Basetable.Rows.Count
			End If
		End Get
	End Property

	Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
		Dim items As New List(Of T)(Me)
		items.ToArray().CopyTo(array, index)
	End Sub

	Public Sub CopyToT(ByVal array() As T, ByVal index As Integer) Implements System.Collections.Generic.ICollection(Of T).CopyTo
		Dim list As New List(Of T)
		For Each value As T In Me
			list.Add(value)
		Next

		list.CopyTo(array, index)
	End Sub

	Protected Overridable ReadOnly Property ChildItem(ByVal index As Integer) As Object
		Get
			Return Nothing
		End Get
	End Property

	''' <summary>
	''' The item at the index in the collection.
	''' </summary>
	''' <param name="index">Index into the collection.</param>
	Public Property item1(ByVal index As Integer) As Object Implements System.Collections.IList.Item
		Get
			If index > 0 Then
				Return Item(index)
			Else
				Return Item(index)
			End If
		End Get
		Set(ByVal Value As Object)
		End Set
	End Property

	Default Public Property Item(ByVal index As Integer) As T Implements System.Collections.Generic.IList(Of T).Item
		Get
			If index > 0 Then
				Return CType(ChildItem(index), T)
			Else
				Return CType(ChildItem(0), T)
			End If
		End Get
		Set(ByVal Value As T)

		End Set
	End Property

	''' <summary>
	''' Derived collections must override Add, Remove and GetEnumerator; these base versions only
	''' throw.
	''' </summary>
	Public Overridable Sub Add(ByVal value As T) Implements System.Collections.Generic.ICollection(Of T).Add
		Throw New System.ApplicationException("Add not overriden by child class.")
	End Sub

	Public Overridable Function Add(ByVal value As Object) As Integer Implements System.Collections.IList.Add
		Throw New System.ApplicationException("Add not overriden by child class.")
	End Function

	Public Overridable Function Remove(ByVal value As T) As Boolean Implements System.Collections.Generic.ICollection(Of T).Remove
		Throw New System.ApplicationException("Remove not overriden by child class.")
	End Function


	''' <summary>
	''' Required for IList.
	''' </summary>
	''' <param name="value"></param>
	Public Overridable Sub Remove(ByVal value As Object) Implements System.Collections.IList.Remove
		Throw New System.ApplicationException("Remove not overriden by child class.")
	End Sub

	Public Overridable Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		Return GetEnumerator()
	End Function

	Public Overridable Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of T) Implements System.Collections.Generic.IEnumerable(Of T).GetEnumerator
		Throw New System.ApplicationException("GetEnumerator not overriden by child class.")
	End Function

	''' <summary>Returns an enumerator that has taken a lock on the underlying objects.  When this enumerator is
	''' disposed, the lock is released.</summary>
	Public Overridable Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of T)
		Throw New System.ApplicationException("GetLockedEnumerator not overridden by child class.")
	End Function

#End Region

#Region "Table Collection Events"

	''' <summary>
	''' Both are raised inside the DBUpdate transaction: BeforeUpdate before DBUpdatePrep, and
	''' AfterUpdate before the commit. A handler that throws rolls back the save.
	''' </summary>
	Public Event BeforeUpdate()
	Public Event AfterUpdate()

#End Region

End Class
