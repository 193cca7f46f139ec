' Loads, holds and edits rows of the EntityReleases table in a dsEntityReleases typed dataset,
' wrapping each row in a new EntityRelease object whenever one is read, and also defines
' EntitySet, a single-row wrapper over an EntitySets row. EntityReleaseList hands its dataset and
' table to TableCollectionBase in its constructor, so inherited members such as filtering, Clear
' and Count work on the same rows. DBFind registers search parameters on the global Database
' object and then calls DBSelectQuery with the list's dataset and the EntityReleases adapter. The
' nested enumerator then walks the loaded rows, either live by index or from a snapshot. EntitySet
' builds or wraps a row and saves it through the EntitySets table adapter.
Option Explicit On

Imports System.Text
Imports clDatabase

''' <summary>
''' Collection of EntityRelease wrappers that stores no wrapper objects: each access builds a new
''' EntityRelease around the underlying typed row.
''' </summary>
Public Class EntityReleaseList
    Inherits TableCollectionBase(Of EntityRelease)

#Region "Member Variables"

    ''' <summary>
    ''' _ds owns the loaded data, and _table below is its EntityReleases table. Every lookup, add,
    ''' remove and enumerator in this class reads _table.
    ''' </summary>
    Protected _ds As New dsEntityReleases
    Protected _table As dsEntityReleases.EntityReleasesDataTable = _ds.EntityReleases

#End Region

#Region "Constructors"

    Public Sub New()

        Dim col As DataColumn

        'Initialize autoincrement key values
        For Each col In _ds.Tables(0).Columns
            ' Only the first autoincrement column found is changed, because of Exit For. A seed
            ' and step of -1 make rows created in memory take keys -1, -2, -3 and so on, counting
            ' down.
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Gives the base class the same dataset and table; without this the inherited members
        ' would have no rows to work on.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

#End Region


#Region "Database Specific Methods"

    ''' <summary>
    ''' The new EntityRelease is created against _ds, so it belongs to this list's dataset.
    ''' </summary>
    Public Function NewEntityRelease() As EntityRelease
        Return New EntityRelease(_ds)
    End Function

    Public Enum DBFindEnum
        ByEntityID
        OpenByEntityID
        OpenReleasesOlderThan
        ByReleaseStep
        OpenReleasesServiceByStationID
        ByReleaseStepAndUserID
        ByEntityReleaseIDList
    End Enum

    ''' <summary>
    ''' ClearRecords is False here, so rows already in the list are kept and the query results are
    ''' merged in.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Return DBFind(False, Type, Value)
    End Function

    ''' <summary>
    ''' Each case registers one or more search parameters on the shared global Database object, then
    ''' DBSelectQuery runs them against _ds through the EntityReleases adapter. Value is passed
    ''' unchanged for ID lookups and the date cutoff, but converted with CInt for step and station
    ''' cases, so a value that cannot convert throws before any query runs. No return value is
    ''' assigned, so callers receive Nothing.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object

        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.EntityReleases.DataAdapter
        ' These two ReleaseStep values are excluded with NotEqual tests by the OpenByEntityID,
        ' OpenReleasesOlderThan and OpenReleasesServiceByStationID cases.
        Dim maxStep As Integer = 9999
        Dim minStep As Integer = 1000

        If ClearRecords = True Then
            Me.Clear()
        End If

        ' Resets the base class's row cursor, since the row set is about to change.
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByEntityID
                Database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.ByEntityReleaseIDList
                ' InList expects Value to be a list string, such as the (-1,12,15) form that
                ' BuildListString produces.
                Database.AddSelectParameter("EntityReleaseID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.OpenReleasesOlderThan
                ' A row must have a ReleaseStep other than both 1000 and 9999, and a LastUpdated
                ' at or before Value. A row updated exactly at the cutoff is included.
                Database.AddSelectParameter("ReleaseStep", minStep, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("ReleaseStep", maxStep, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("LastUpdated", Value, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)


            Case DBFindEnum.ByReleaseStep
                Database.AddSelectParameter("ReleaseStep", CInt(Value), clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.OpenReleasesServiceByStationID
                Database.AddSelectParameter("ReleaseStep", minStep, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("ReleaseStep", maxStep, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' StationType is fixed at 1, while StationID comes from the caller.
                Database.AddSelectParameter("StationType", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("StationID", CInt(Value), clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.OpenByEntityID
                Database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("ReleaseStep", minStep, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("ReleaseStep", maxStep, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

            ' Any enum value without a case here, such as ByReleaseStepAndUserID, which needs two
            ' values, throws before a query is issued.
            Case Else
                Throw New Exception("Unhandled Single Parameter RestrictionOverride Query")

        End Select

        Database.DBSelectQuery(ClearRecords, _ds, adapter)

    End Function

    ''' <summary>
    ''' Two-value variant. Only ByReleaseStepAndUserID is accepted, and both values are converted
    ''' with CInt.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object

        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.EntityReleases.DataAdapter
        If ClearRecords = True Then
            Me.Clear()
        End If

        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByReleaseStepAndUserID
                Database.AddSelectParameter("ReleaseStep", CInt(Value1), clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("UserID", CInt(Value2), clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case Else
                Throw New Exception("Unhandled multi parameter RestrictionOverride Query")

        End Select

        ' This overload passes ClearRecords to DBSelectQuery, like the
        ' one-value overload.
        Database.DBSelectQuery(ClearRecords, _ds, adapter)

    End Function

#End Region

#Region "Subclasses"

    ''' <summary>
    ''' Yields EntityRelease wrappers by index. In locked mode it copies the matching rows at
    ''' construction, so rows added, removed or refiltered later do not shift the walk. Otherwise
    ''' each read of Current uses the parent list's live table or FilteredRows at the current index.
    ''' </summary>
    Public Class EntityReleaseEnumerator
        Implements IEnumerator(Of EntityRelease)
        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on index 0, as IEnumerator requires.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As EntityReleaseList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsEntityReleases.EntityReleasesDataTable, ParentList As EntityReleaseList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, View As DataViewRowState)
            If IsLocked = True Then
                ' The snapshot uses the parent's filter and sort and the requested row state.
                ' Filter, sort and row state are ignored in unlocked mode.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As EntityRelease Implements IEnumerator(Of EntityRelease).Current
            Get
                If _IsLocked = True Then
                    ' Each read of Current creates a new wrapper, so two reads return different
                    ' objects over the same row.
                    Return New EntityRelease(CType(_rows(_iCurrentRow), dsEntityReleases.EntityReleasesRow))
                Else
                    If _ParentList.IsFilterActive = True Then
                        Return New EntityRelease(CType(_ParentList.FilteredRows(_iCurrentRow), dsEntityReleases.EntityReleasesRow))
                    Else
                        Return New EntityRelease(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _rows.Count() - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The unlocked bound is the parent's Count, re-read at each step, so rows added
                ' during the walk are reached and removed rows shorten it.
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

#Region "TableCollectionBase Implementation"

    Public Enum FindEnum
        EntityID
    End Enum
    ''' <summary>
    ''' Searches only the rows already loaded in _table, not the database. Returns Nothing when no
    ''' row matches and throws when more than one does.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As EntityRelease
        Dim rows() As dsEntityReleases.EntityReleasesRow

        Select Case Type

            Case FindEnum.EntityID
                rows = CType(Me._table.Select("EntityID = " & Value.ToString()), dsEntityReleases.EntityReleasesRow())

        End Select
        ' GetUpperBound(0) is the row count minus one: 0 for one match and -1 for none, so a value
        ' above 0 means two or more matches.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restriction overrides found with the same identifier.")
        End If
        If rows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New EntityRelease(rows(0))

    End Function

    Public Enum ListEnum
        EntityID
        EntityReleaseID
    End Enum
    ''' <summary>
    ''' Builds a parenthesised, comma-separated ID list from the rows the enumerator yields, so any
    ''' active filter applies. The leading -1 keeps the list non-empty: no rows give (-1), and rows
    ''' with IDs 4 and 9 give (-1,4,9). The result fits SQL IN clauses and InList search parameters.
    ''' </summary>
    Public Function BuildListString(ByVal ListType As ListEnum) As String

        Dim StringBuilder As New StringBuilder

        StringBuilder.Append("(-1")
        For Each EntityRelease As EntityRelease In Me
            StringBuilder.Append(",")
            Select Case ListType
                Case ListEnum.EntityID
                    StringBuilder.Append(EntityRelease.EntityID)
                Case ListEnum.EntityReleaseID
                    StringBuilder.Append(EntityRelease.EntityReleaseID)
            End Select
        Next
        StringBuilder.Append(")")

        Return StringBuilder.ToString()

    End Function

    ''' <summary>
    ''' Lets the base class fetch a typed item by index.
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    Public Overloads Property Item(ByVal index As Integer) As EntityRelease
        Get
            ' With a filter active, the index counts within FilteredRows, not within the whole
            ' table.
            If _bFilterActive = False Then
                Return New EntityRelease(_table.Item(index))
            Else
                Return New EntityRelease(FilteredRows.Item(index))
            End If
        End Get
        Set(ByVal Value As EntityRelease)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overloads Overrides Sub Add(ByVal value As libLockdown.EntityRelease)
        ' The type must match exactly, so an instance of a class derived from EntityRelease is
        ' also rejected.
        If value.GetType() Is GetType(EntityRelease) Then
            _table.AddEntityReleasesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException for any value that is not an EntityRelease.
    ''' </summary>
    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, EntityRelease))
    End Sub

    ''' <summary>
    ''' Matches on EntityReleaseID rather than object identity, because every wrapper is created
    ''' fresh. Removal is refused while a filter is active. Exit For stops the loop right after the
    ''' removal, before the changed row collection is enumerated further.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As libLockdown.EntityRelease) As Boolean
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim row As dsEntityReleases.EntityReleasesRow
        Dim bFound As Boolean
        For Each row In Me._table.Rows
            If row.EntityReleaseID = value.EntityReleaseID Then
                Me._table.Rows.Remove(row)
                bFound = True
                Exit For
            End If
        Next
        Return bFound
    End Function
    ''' <summary>
    ''' Live enumerator, used by For Each over this list and by BuildListString.
    ''' </summary>
    Public Overloads Overrides Function GetEnumerator() As IEnumerator(Of EntityRelease)
        Return New EntityReleaseEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Snapshot enumerator over current rows, for walks during which the table may change.
    ''' </summary>
    Public Overloads Overrides Function GetLockedEnumerator() As IEnumerator(Of EntityRelease)
        Return New EntityReleaseEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Like GetLockedEnumerator, but it selects rows in the given DataViewRowState instead of only
    ''' current ones.
    ''' </summary>
    Public Overloads Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        Return New EntityReleaseEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function
#End Region

End Class

''' <summary>
''' Single-row wrapper over an EntitySets row. TableBase refers to the same row through _Baserow.
''' </summary>
Public Class EntitySet
    Inherits TableBase

#Region "Member Variables"

    Protected _row As clDatabase.dsEntitySets.EntitySetsRow

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Each constructor runs NewPrep first and NewPost last. This parameterless one also creates
    ''' its own dsEntitySets to hold the new row.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsEntitySets
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without adding anything to a table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsEntitySets.EntitySetsRow)
        NewPrep()
        Me._row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsEntitySets)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a row and gives it a default Name, so Validate passes before a name is set, then
    ''' adds it to ds.EntitySets. _Baserow must point to the same row for the base class.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsEntitySets)
        _row = ds.EntitySets.NewEntitySetsRow()
        _Baserow = _row
        _row.Name = "New Restriction"
        ds.EntitySets.AddEntitySetsRow(_row)

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property EntitySetID() As Integer
        Get
            Return _row.EntitySetID
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal Value As String)
            ' The value is passed through TruncateStringForDB, together with the row and column
            ' name, before it is stored.
            _row.Name = modMisc.TruncateStringForDB(_row, "Name", Value, False)
        End Set
    End Property

#End Region

#Region "Public Methods"

    Protected Overrides Sub Validate()
        ' Only an empty Name is rejected.
        If _row.Name.Length < 1 Then
            Throw New ArgumentException("Name Must be Specified")
        End If
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' Writes the given rows through the EntitySets table adapter.
        Globals.GlobalSettings.Database.TableAdapters.EntitySets.Update(rows)
    End Sub

#End Region

End Class
