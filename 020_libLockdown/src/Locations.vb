Imports clDatabase

Public Class Location
	Inherits libLockdown.TableBase

	Protected _row As dsLocations.LocationsRow

	Public Overrides Function ToString() As String
		Return _row.Name
	End Function

	''' <summary>
	''' Constructor. Creates new dataset and a new row.
	''' </summary>
	Public Sub New()
		NewPrep()
		Dim ds As New dsLocations
		NewData(ds)
		NewPost()
	End Sub
	''' <summary>
	''' Initializes this class from an existing row.
	''' </summary>
	''' <param name="row">row for this object</param>
	Public Sub New(ByRef row As dsLocations.LocationsRow)
		NewPrep()
		_row = row
		_Baserow = _row
		NewPost()
	End Sub

	''' <summary>
	''' Initializes this class from outside the class. Creates a new Row.
	''' </summary>
	''' <param name="ds">DataSet for this object.</param>
	Public Sub New(ByRef ds As dsLocations)
		NewPrep()
		NewData(ds)
		NewPost()
	End Sub

	''' <summary>
	''' Creates a new row for this object in the dataset.
	''' </summary>
	Public Sub NewData(ByRef ds As dsLocations)
		_row = ds.Locations.NewLocationsRow()
		_Baserow = _row
		_row.Name = ""
		_row.Type = 0
		' now, add the new, default values row to the table to be part of the dataset.
		ds.Locations.AddLocationsRow(_row)
	End Sub

	'''<summary>
	''' ID of location.
	''' </summary>
	''' <value></value>
	Public Property LocationID() As Integer
		Get
			Return _row.LocationID
		End Get
		Set(ByVal Value As Integer)
			If Value >= 0 Then
				_row.LocationID = Value
			Else
				Throw New System.ArgumentException("LocationID cannot be negative.")
			End If
		End Set
	End Property

	''' <summary>
	''' Name of the location.
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	Public Property Name() As String
		Get
			Return _row.Name
		End Get
		Set(ByVal Value As String)
			_row.Name = TruncateStringForDB(_row, "Name", Value, False)
		End Set
	End Property

	''' <summary>
	''' Type of location.
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	Public Property Type() As Integer
		Get
			Return _row.Type
		End Get
		Set(ByVal Value As Integer)
			_row.Type = Value
		End Set
	End Property

	Protected Overrides Sub Validate()
		If _row.Type < 1 Then Throw New ArgumentException("Type must be specified")
		If _row.Name.Length < 1 Then Throw New ArgumentException("Location Name must be specified.")
	End Sub


	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		DBSaveHandler(GlobalSettings.Database.TableAdapters.Locations.DataAdapter, rows)
	End Sub

	Public Enum LocationType
		Location1 = 1
		Location2 = 2
		Location3 = 3
		Location4 = 4
		PropertyLocation1 = 5
		PropertyLocation2 = 6
		PropertyLocation3 = 7
	End Enum
End Class

Public Class LocationList
	Inherits libLockdown.TableCollectionBase(Of Location)

	Protected _ds As dsLocations
	Protected _table As dsLocations.LocationsDataTable

	''' <summary>
	''' Default constructor.
	''' </summary>
	Public Sub New()
		_ds = New dsLocations
		_table = _ds.Locations

		'now set up the autoincrement
		Dim column As DataColumn
		For Each column In _ds.Tables(0).Columns
			If column.AutoIncrement Then
				column.AutoIncrementSeed = -1
				column.AutoIncrementStep = -1
				Exit For
			End If
		Next column

		_Baseds = _ds
		Basetable = _table
	End Sub

	''' <summary>
	''' Returns a new object of the Type that this class is managing.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function NewLocation() As Location
		Return New Location(_ds)
	End Function
#Region "DBFind"
	''' <summary>
	''' DB Find Options.
	''' </summary>
	Public Enum DBFindEnum
		ByID = 1
		All
		ByName
		ByType
		AllProperty
	End Enum

	''' <summary>
	''' Finds all locations.
	''' </summary>
	''' <remarks></remarks>
	Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
		With GlobalSettings.Database
			Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.Locations.DataAdapter

			If ClearRecords = True Then
				Clear()
				_iCurrentRow = 0
			End If

			Select Case Type
				Case Is = DBFindEnum.ByID
					.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter), "LocationID", Value, SearchParameter.ParamTestEnum.Equal)

				Case Is = DBFindEnum.All
					.AddSelectParameter("Type", 4, SearchParameter.ParamTestEnum.LessThanOrEqual)
					.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter), "LocationID", 0, SearchParameter.ParamTestEnum.GreaterThan)

				Case Is = DBFindEnum.ByName
					.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter), "Name", Value, SearchParameter.ParamTestEnum.Equal)

				Case DBFindEnum.ByType
					.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter), "Type", Value, SearchParameter.ParamTestEnum.Equal)

				Case DBFindEnum.AllProperty
					.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter), "Type", 4, SearchParameter.ParamTestEnum.GreaterThan)

			End Select

		End With

	End Function
#End Region

	''' <summary>
	''' Find Options
	''' </summary>
	Public Enum FindEnum
		ByID = 1
		ByName
	End Enum

	''' <summary>
	''' Searches for a location matching the criteria specified and returns
	''' the Location object.
	''' </summary>
	''' <param name="Type">Find Method to use</param>
	''' <param name="Value">Value to search for.</param>
	''' <returns>A Location object if found. Nothing otherwise.</returns>
	''' <remarks>
	''' This function uses the DataTable.Select logic.
	''' </remarks>
	Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As Location
		Dim Rows() As dsLocations.LocationsRow
		Select Case Type
			Case Is = FindEnum.ByID
				Rows = CType(_table.Select("LocationID = " & Value), dsLocations.LocationsRow())
			Case Is = FindEnum.ByName
				Rows = CType(_table.Select("Name = '" & Replace(CStr(Value), "'", "''") & "'"), dsLocations.LocationsRow())
		End Select

		If Rows.GetUpperBound(0) > 0 Then
			Throw New Exception("Multiple Locations found with the same identifier.")
		ElseIf Rows.GetUpperBound(0) < 0 Then
			Return Nothing
		Else
			Return New Location(Rows(0))
		End If
	End Function

	''' <summary>
	''' Gets the Location object at the given index.
	''' </summary>
	''' <value></value>
	''' <remarks>
	''' Also observes the FilteredList
	''' </remarks>
	Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
		Get
			Return Item(index)
		End Get
	End Property

	''' <summary>
	''' Gets the Location object at the given index.
	''' </summary>
	''' <value></value>
	''' <remarks>
	''' Also observes the FilteredList
	''' </remarks>
	Default Public Overloads Property Item(ByVal index As Integer) As Location
		Get
			Dim CurrentItem As dsLocations.LocationsRow

			If _bFilterActive = False Then
				CurrentItem = CType(_table.Item(index), dsLocations.LocationsRow)
				Return New Location(CurrentItem)
			Else
				CurrentItem = CType(FilteredRows(index), dsLocations.LocationsRow)
				Dim ret As Location = New Location(CurrentItem)
				FilteredRows(index) = CurrentItem
				Return ret
			End If
		End Get
		Set(ByVal Value As Location)
			Throw New Exception("Item Set NOT IMPLEMENTED")
		End Set
	End Property

	''' <summary>
	''' Adds the Location to the list and dataset
	''' </summary>
	''' <param name="value"></param>
	''' <remarks></remarks>
	Public Overrides Sub Add(ByVal value As Location)
		If value.GetType Is GetType(Location) Then
			Dim addRow As dsLocations.LocationsRow = CType(value.DataRow, dsLocations.LocationsRow)
			If addRow.RowState = DataRowState.Detached Then
				_table.AddLocationsRow(addRow)
			ElseIf addRow.Table IsNot _table Then
				_table.ImportRow(addRow)
			End If
		Else
			Throw New System.Exception("Bad data type")
		End If
	End Sub

	Public Overrides Sub Remove(ByVal value As Object)
		Remove(CType(value, Location))
	End Sub

	''' <summary>
	''' Searches the table looking for a row that matches the specified location by
	''' LocationID and then deletes that row.
	''' </summary>
	Public Overrides Function Remove(ByVal value As Location) As Boolean
		If _bFilterActive = True Then
			Throw New System.Exception("Remove attempted with filter active")
		End If

		Dim ldeleteRow As dsLocations.LocationsRow = Nothing
		Dim drCurrent As dsLocations.LocationsRow
		For Each drCurrent In _table.Rows
			If drCurrent.RowState <> DataRowState.Deleted AndAlso drCurrent.LocationID = value.LocationID Then
				ldeleteRow = drCurrent
				Exit For
			End If
		Next

		If ldeleteRow IsNot Nothing Then
			ldeleteRow.Delete()
			Return True
		End If
		Return False
	End Function

	''' <summary>
	''' Gets the enumerators
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Location)
		Return New LocationEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
	End Function

	Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Location)
		Return New LocationEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
	End Function

	Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
		Return New LocationEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
	End Function

#Region " Enumerator "
	Public Class LocationEnumerator
		Implements System.Collections.Generic.IEnumerator(Of Location)

		Private _iCurrentRow As Integer = -1
		Private _ParentList As LocationList
		Private _rows As List(Of DataRow)
		Private _IsLocked As Boolean

		Public Sub Dispose() Implements IEnumerator(Of Location).Dispose

		End Sub
		Public Sub New(ByVal table As dsLocations.LocationsDataTable, ByVal ParentList As LocationList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
			If IsLocked = True Then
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
		Public ReadOnly Property Current() As Location Implements System.Collections.Generic.IEnumerator(Of Location).Current
			Get
				Dim CurrentRow As dsLocations.LocationsRow

				If _IsLocked = True Then
					CurrentRow = CType(_rows.Item(_iCurrentRow), dsLocations.LocationsRow)
					Dim ret As Location = New Location(CurrentRow)
					_rows.Item(_iCurrentRow) = CurrentRow
					Return ret
				Else
					If _ParentList.IsFilterActive = True Then
						CurrentRow = CType(_ParentList.FilteredRows.Item(_iCurrentRow), dsLocations.LocationsRow)
						Dim ret As Location = New Location(CurrentRow)
						_ParentList.FilteredRows.Item(_iCurrentRow) = CurrentRow
						Return ret
					Else
						CurrentRow = CType(_ParentList._table.Item(_iCurrentRow), dsLocations.LocationsRow)
						Return New Location(CurrentRow)
					End If
				End If
			End Get
		End Property
		Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
			_iCurrentRow += 1
			If _IsLocked = True Then
				If _iCurrentRow > _rows.Count - 1 Then
					Return False
				Else
					Return True
				End If
			Else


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

#End Region

End Class
