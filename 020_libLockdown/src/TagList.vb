' TagList keeps Tag records in one dsTags dataset. DBFind reloads that dataset from the database.
' Find, Item and the enumerators read rows from it and wrap each row in a new Tag object on every
' access. The base class filter state decides which rows Count, Item and unlocked enumeration see.
' A locked enumerator takes a snapshot of the selected rows when it is created, while an unlocked
' one reads the list live on each step.
Option Explicit On

Imports libDebitCards
Imports clDatabase

Public Class TagList
	Inherits TableCollectionBase(Of Tag)

	Protected _ds As clDatabase.dsTags
	Protected _table As clDatabase.dsTags.TagsDataTable

	Public Sub New()
		_ds = New clDatabase.dsTags()
		_table = _ds.Tags

		' Set the seed to a negative number to avoid collision when uploading
		' offline changes.  The default is 1 - which would add rows with
		' a TransactionID of 1 to the database on "update"....
		For Each dcColumn As DataColumn In _ds.Tables(0).Columns
			If dcColumn.AutoIncrement = True Then
				' With a seed of -1 and a step of -1, the first tag added locally gets TagID -1
				' and the next gets -2. Only the first auto-increment column found is changed.
				dcColumn.AutoIncrementSeed = -1
				dcColumn.AutoIncrementStep = -1
				Exit For
			End If
		Next dcColumn

		' These two assignments let the base class members (Count, the filters, Clear, DBUpdate)
		' work on this list's dataset and table.
		_Baseds = _ds
		Basetable = _table
	End Sub

	Public Function NewTag() As Tag
		' The new tag's row is added straight to _ds.Tags, so it is already in the list. Add sees
		' the same table and does not import it again.
		Return New Tag(_ds)
	End Function

	''' <summary>
	''' ActiveInList and InList take the implicit values 4 and 6.
	''' </summary>
	Public Enum DBFindEnum
		ByTagID = 1
		All = 2
		AllActive = 3
		ActiveInList
		ByName = 5
		InList
	End Enum

	Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)

		Dim db As Database = GlobalSettings.Database
		Dim sda As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Tags.DataAdapter

		' Clearing first empties the dataset and drops any filter, so each search replaces the
		' previous results instead of adding to them.
		Clear()

		_iCurrentRow = 0

		Select Case Type
			Case DBFindEnum.All
				db.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
				' All selects rows whose TagID is greater than 0 and sorts them by Name ascending.
				db.DBSelectQuery(True, _ds, sda, "TagID", "0", SearchParameter.ParamTestEnum.GreaterThan)
			Case DBFindEnum.AllActive
				db.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
				db.DBSelectQuery(True, _ds, sda, "IsActive", "1", SearchParameter.ParamTestEnum.Equal)
			Case DBFindEnum.ActiveInList
				db.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
				db.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
				' The InList searches pass Value as the list of TagIDs. ByName and ByTagID add no
				' sort.
				db.AddSelectParameter("TagID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.DBSelectQuery(True, _ds, sda)
			Case DBFindEnum.ByName
				db.AddSelectParameter("Name", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.DBSelectQuery(True, _ds, sda)
			Case DBFindEnum.InList
				db.AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
				db.AddSelectParameter("TagID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.DBSelectQuery(True, _ds, sda)
			Case DBFindEnum.ByTagID
				db.DBSelectQuery(True, _ds, sda, "TagID", Value, SearchParameter.ParamTestEnum.Equal)
		End Select

	End Function

	Public Enum FindEnum
		ByTagID = 1
	End Enum

	Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As Tag
		Dim row() As clDatabase.dsTags.TagsRow

		Select Case Type
			Case FindEnum.ByTagID
				' Value is placed directly into the filter text, so Value 7 gives the filter
				' "TagID = 7".
				row = _table.Select("TagID = " & Value.ToString)
		End Select

		' GetUpperBound(0) is the match count minus one. Two matches give 1 and throw an
		' exception, and no matches give -1 and return Nothing.
		If row.GetUpperBound(0) > 0 Then
			Throw New Exception("Multiple tags found with the same identifier.")
		End If

		If row.GetUpperBound(0) < 0 Then Return Nothing

		' The Tag wraps the table's own row, so changes made through it show up in the list.
		Return New Tag(row(0))
	End Function

	Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
		Get
			' The base class Item calls ChildItem, so this sends it to the typed indexer below.
			Return Item(index)
		End Get
	End Property

	Default Public Property Item(ByVal index As Integer) As Tag
		Get
			' With a filter active, the index counts into the filtered rows rather than into the
			' whole table.
			If _bFilterActive Then
				Return New Tag(FilteredRows(index))
			Else
				Return New Tag(_table(index))
			End If
		End Get

		Set(ByVal Value As Tag)
			Throw New Exception("Item Set NOT IMPLEMENTED")
		End Set
	End Property

	Public Overrides Sub Add(value As Tag)
		' The exact type is compared, so a subclass of Tag is rejected.
		If value.GetType Is GetType(Tag) Then
			If value.DataRow.Table Is _table Then
				' The row already belongs to this list's table (e.g. from NewTag).
			Else
				' ImportRow copies the row into this table. The Tag that was passed in still
				' refers to its original row.
				_table.ImportRow(value.DataRow)
			End If
		Else
			Throw New Exception("Bad data type")
		End If
	End Sub

	Public Overrides Sub Remove(ByVal value As Object)
		Remove(DirectCast(value, Tag))
	End Sub

	Public Overrides Function Remove(ByVal value As Tag) As Boolean
		' The base class does not allow items to be removed from the collection while a filter is
		' active.
		If _bFilterActive Then
			Throw New Exception("Remove attempted with filter active")
		End If

		' Leaving the loop after the removal is required because changing Rows inside For Each throws.
		' Rows.Remove detaches the row rather than marking it Deleted.
		For Each row As clDatabase.dsTags.TagsRow In _table.Rows
			' Both sides are Objects, so = is a late-bound comparison of the TagID values.
			If CType(row.TagID, Object) = value.TagID Then
				_table.Rows.Remove(row)
				Return True
			End If
		Next row

		Return False

	End Function

	Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Tag)
		' An unlocked enumerator reads through the parent list on each step, so a filter change
		' made during enumeration affects the remaining items.
		Return New TagEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
	End Function

	Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Tag)
		Return New TagEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, Data.DataViewRowState.CurrentRows)
	End Function

	Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As IEnumerator
		Return New TagEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
	End Function

	Public Class TagEnumerator
		Implements System.Collections.Generic.IEnumerator(Of Tag)

		''' <summary>
		''' The position starts at -1 so that the first MoveNext moves to index 0.
		''' </summary>
		Dim _iCurrentRow As Integer = -1
		Dim _ParentList As TagList
		Dim _rows As List(Of DataRow)
		Dim _IsLocked As Boolean

		Public Sub Dispose() Implements IDisposable.Dispose

		End Sub

		Public Sub New(ByVal table As clDatabase.dsTags.TagsDataTable, ByVal ParentList As TagList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
			If IsLocked Then
				' Only a locked enumerator keeps a row list. An unlocked one ignores filter, sort
				' and View and relies on the parent's filter state.
				_rows = New List(Of DataRow)(table.Select(filter, sort, View))
				_IsLocked = IsLocked
			End If


			_ParentList = ParentList
		End Sub

		Private ReadOnly Property NonGenericCurrent() As Object Implements System.Collections.IEnumerator.Current
			Get
				Return Current
			End Get
		End Property

		Public ReadOnly Property Current() As Tag Implements System.Collections.Generic.IEnumerator(Of Tag).Current
			Get
				If _IsLocked Then
					Return New Tag(_rows(_iCurrentRow))
				ElseIf _ParentList.IsFilterActive Then
					Return New Tag(_ParentList.FilteredRows(_iCurrentRow))
				Else
					Return New Tag(_ParentList._table(_iCurrentRow))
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
				' The parent's Count is the length of the filtered rows when a filter is active
				' and the table's row count otherwise.
				If _iCurrentRow > _ParentList.Count - 1 Then
					Return False
				Else
					Return True
				End If
			End If
		End Function

		Public Sub Reset() Implements System.Collections.IEnumerator.Reset
			_iCurrentRow = -1
		End Sub

	End Class

End Class
