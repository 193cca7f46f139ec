' Keeps a set of station rows in its own dsStations dataset and hands them out as Station objects,
' building a new wrapper around the shared row on each access. DBFind refills the table from the
' site database by ID, by machine name or with all rows, and Find looks up a loaded row by ID. Add
' and Remove change only the in-memory table. StationEnumerator either walks the list live,
' following the parent's current filter, or walks a snapshot of rows taken when it was created.
Imports clDatabase

Public Class StationList
  Inherits TableCollectionBase(Of Station)

  Protected _ds As New dsStations
  Protected _table As dsStations.StationsDataTable = _ds.Stations

  Sub New()
    ' Unsaved rows receive IDs counting down from -1, then -2 and so on. Only the first
    ' auto-increment column is changed.
    For Each col As DataColumn In _ds.Tables(0).Columns
      If col.AutoIncrement Then
        col.AutoIncrementSeed = -1
        col.AutoIncrementStep = -1
        Exit For
      End If
    Next

    _Baseds = _ds
    MyBase.Basetable = _table
  End Sub

	''' <summary>
	''' The Station constructor adds the row to this list's table, so the new station is already
	''' part of the list.
	''' </summary>
	Public Function NewStation() As Station
		Return New Station(Me._ds)
	End Function

	Public Enum DBFindEnum
		ByID = 1
		All = 2
		ByMachineName = 3
	End Enum
	Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
		Dim db As clDatabase.Database = GlobalSettings.SiteDatabase
		Dim da = db.TableAdapters.Stations.DataAdapter

		' Clears the previous result before loading, so the list holds only this query's rows. All
		' ignores Value and matches every StationID not equal to 0, and any other Type leaves the
		' list empty.
		Clear()
		Me._iCurrentRow = 0
		Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, Me._ds, da, "StationID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                db.DBSelectQuery(True, Me._ds, da, "StationID", "0", SearchParameter.ParamTestEnum.NotEqual)
            Case DBFindEnum.ByMachineName
                db.DBSelectQuery(True, Me._ds, da, "ComputerName", Value, SearchParameter.ParamTestEnum.Equal)
        End Select
    End Function


    Public Enum FindEnum
        ByID = 1
    End Enum
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As Station
        Dim row() As dsStations.StationsRow

        Select Case Type
            Case FindEnum.ByID
                row = Me._table.Select("StationID = " & Value.ToString)
        End Select

        ' GetUpperBound(0) is the count minus one: 0 for a single match, -1 for none, and 1 or
        ' more for duplicates.
        If row.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple stations found with the same identifiers.")
        ElseIf row.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New Station(row(0))
        End If
    End Function


    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new Station around the row, so two reads of the same index give different
    ''' objects that share one row. While a filter is active the index counts within the filtered
    ''' rows.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As Station
        Get
            If Not Me._bFilterActive Then
                Return New Station(Me._table(index))
            Else
                Return New Station(Me.FilteredRows(index))
            End If
        End Get

        Set(ByVal Value As Station)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As Station)
        ' The exact type test rejects subclasses of Station.
        If value.GetType Is GetType(Station) Then
            Me._table.AddStationsRow(CType(value.DataRow, dsStations.StationsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
	  remove(ctype(value,station))
    End Sub
	
	''' <summary>
	''' Matches by StationID and removes only the first match, returning False when none matches.
	''' Rows.Remove detaches the row instead of marking it deleted, so a later save sends no delete
	''' for it.
	''' </summary>
	Public Overrides Function Remove(ByVal value As Station) As Boolean
        If Me._bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        
        For Each row As dsStations.StationsRow In Me._table.Rows
            If row.StationID = value.StationID Then
                Me._table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Station)
        Return New StationEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Station)
        Return New StationEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

	Public class StationEnumerator
		Implements System.Collections.Generic.IEnumerator(Of Station)
	
		Private _iCurrentRow As Integer = -1
		Private _ParentList As StationList
		Private _rows As Generic.List(Of DataRow)
		Private _IsLocked As Boolean
					  
		''' <summary>
		''' Only a locked enumerator takes a snapshot, applying filter and sort to the current rows
		''' at creation. An unlocked one ignores filter and sort here and reads the parent at each
		''' step.
		''' </summary>
		Public Sub New(ByVal table As dsStations.StationsDataTable, ByVal ParentList As StationList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
			If IsLocked Then
				Me._rows = New Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
				Me._IsLocked = IsLocked
			End If

			Me._ParentList = ParentList
		End Sub

		Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
		End Property

		Public ReadOnly Property Current() As Station Implements System.Collections.Generic.IEnumerator(Of Station).Current
			Get
				If Me._IsLocked Then
					Return New Station(CType(Me._rows(Me._iCurrentRow), dsStations.StationsRow))
				Else
					If Me._ParentList.IsFilterActive Then
						Return New Station(CType(Me._ParentList.FilteredRows(Me._iCurrentRow), dsStations.StationsRow))
					Else
						Return New Station(Me._ParentList._table(Me._iCurrentRow))
					End If
				End If
			End Get
		End Property

		Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
			Me._iCurrentRow += 1

			If Me._IsLocked Then
				If Me._iCurrentRow > Me._rows.Count - 1 Then
					Return False
				Else
					Return True
				End If
			Else
				' Checked against the parent's Count at each step, so rows added or removed during
				' live enumeration change where it stops.
				If Me._iCurrentRow > Me._ParentList.Count - 1 Then
					Return False
				Else
					Return True
				End If
			End If
		End Function

		Public Sub Reset() Implements System.Collections.IEnumerator.Reset
			Me._iCurrentRow = -1
		End Sub


#Region " IDisposable Support "

		Public Sub Dispose() Implements System.IDisposable.Dispose
		End Sub

#End Region
		
	End Class

	
End Class
