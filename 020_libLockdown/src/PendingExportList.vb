' Collects PendingExport records in one dsPendingExports dataset and gives indexed, filtered and
' enumerated access to them. DBFind loads unexported rows, either all of them or only those of one
' ExportType, through the PendingExports adapter on the global Database object. Find then picks
' one loaded row by PendingExportID. Item and the enumerators wrap a table row in a new
' PendingExport on each access, so edits made through a wrapper reach the table directly.
Imports clDatabase

Public Class PendingExportList
    Inherits TableCollectionBase(Of PendingExport)

    ''' <summary>
    ''' The single dataset that every query fills and every wrapper points into.
    ''' </summary>
    Protected _ds As New dsPendingExports
    Protected _table As dsPendingExports.PendingExportsDataTable = _ds.PendingExports

    ''' <summary>
    ''' New local rows receive -1, -2, and so on from the first AutoIncrement column only, which
    ''' keeps them apart from positive keys.
    ''' </summary>
    Public Sub New()
        Dim col As DataColumn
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
    ''' The new record's row joins this list's table at once.
    ''' </summary>
    Public Function NewPendingExport() As PendingExport
        Return New PendingExport(_ds)
    End Function

    Public Enum DBFindEnum
        NotExported
        ByTypeNotExported
    End Enum
    ''' <summary>
    ''' The short form never clears, so it adds results to rows already loaded.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        Return DBFind(False, Type, Value)
    End Function
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim sdb As clDatabase.Database = Globals.GlobalSettings.Database
        Dim sda As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PendingExports.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.NotExported
                ' IsExported = 0 selects rows not yet exported; this case does not read Value.
                sdb.AddSelectParameter("IsExported", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.ByTypeNotExported
                ' In this overload, Value carries the ExportType to match.
                sdb.AddSelectParameter("ExportType", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                sdb.AddSelectParameter("IsExported", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case Else
                Throw New Exception("Unhandled Single Parameter RestrictionOverride Query")
        End Select
        ' The select runs only after a known case has added its parameters; an unknown Type throws
        ' first.
        sdb.DBSelectQuery(ClearRecords, _ds, sda)

    End Function
    ''' <summary>
    ''' Only Value1 is used, as the ExportType; the query is otherwise the same as ByTypeNotExported
    ''' in the single-value form.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        Dim sdb As clDatabase.Database = Globals.GlobalSettings.Database
        Dim sda As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PendingExports.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByTypeNotExported
                sdb.AddSelectParameter("ExportType", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                sdb.AddSelectParameter("IsExported", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case Else
                Throw New Exception("Unhandled multi parameter RestrictionOverride Query")
        End Select
        sdb.DBSelectQuery(ClearRecords, _ds, sda)
    End Function


    Public Enum FindEnum
        PendingExportID
    End Enum
    '''<summary>
    ''' Returns a PendingExport object based on values in the list. 
    ''' </summary>
    '''<param name="Type">Type of identification being used</param>
    '''<param name="Value">Value to find the object with</param>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PendingExport
        ' Searches only rows already loaded. Value is joined into the filter text through
        ' ToString, so 17 gives "PendingExportID = 17".
        Dim restrs() As dsPendingExports.PendingExportsRow
        Select Case Type
            Case FindEnum.PendingExportID
                restrs = _table.Select("PendingExportID = " & Value.ToString)
            Case Else
        End Select
        ' GetUpperBound(0) is the match count minus one: -1 for no match and 0 for exactly one, so
        ' only two or more matches throw.
        If restrs.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restriction overrides found with the same identifier.")
        End If
        ' None found returns Nothing; exactly one is wrapped without copying.
        If restrs.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New PendingExport(restrs(0))
        End If
    End Function

    ''' <summary>
    ''' TableCollectionBase reaches items by index through this override.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Each read creates a fresh wrapper over the row; while a filter is active, index refers to
    ''' FilteredRows.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As PendingExport
        Get
            If Not _bFilterActive Then
                Dim row As dsPendingExports.PendingExportsRow = _table.Item(index)
                Return New PendingExport(row)
            Else
                With Me.FilteredRows
                    Dim row As dsPendingExports.PendingExportsRow = Me.FilteredRows(index)
                    Dim itm As New PendingExport(row)
                    .Item(index) = row
                    Return itm
                End With
            End If
        End Get
        Set(ByVal value As PendingExport)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The GetType check admits only PendingExport itself, not subclasses, and adds the wrapper's
    ''' own row to this table.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As PendingExport)
        If value.GetType Is GetType(PendingExport) Then
            _table.AddPendingExportsRow(CType(value.DataRow, dsPendingExports.PendingExportsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, PendingExport))
    End Sub
    ''' <summary>
    ''' Fails while a filter is active. The row with a matching PendingExportID is taken out of the
    ''' table, not marked Deleted, and the method returns at once; it returns False when no row
    ''' matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As PendingExport) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim Row As dsPendingExports.PendingExportsRow
        For Each Row In _table.Rows
            If Row.PendingExportID = value.PendingExportID Then
                _table.Rows.Remove(Row)
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Plain enumeration follows the live list; locked enumeration copies the matching CurrentRows
    ''' when it is created.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PendingExport)
        Return New PendingExportEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PendingExport)
        Return New PendingExportEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Lets the caller choose the row state, such as Added or ModifiedCurrent, for a locked
    ''' snapshot.
    ''' </summary>
    Public Overloads Function GetLockedEnumeratorView(View As DataViewRowState) As IEnumerator
        Return New PendingExportEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function


    Public Class PendingExportEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PendingExport)

        ''' <summary>
        ''' The first MoveNext moves this from -1 to 0; reading Current before that call is not
        ''' supported.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        ''' <summary>
        ''' Underlying list this enumerator is enumerating. Only needed when locked enumerator requested
        ''' </summary>
        Private _ParentList As PendingExportList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of PendingExport).Dispose

        End Sub

        Public Sub New(ByVal table As dsPendingExports.PendingExportsDataTable, ByVal ParentList As PendingExportList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, View As DataViewRowState)
            If IsLocked Then
                ' The row set is fixed here, but the DataRow objects are shared, so field edits
                ' still show through.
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
        Public ReadOnly Property Current() As PendingExport Implements System.Collections.Generic.IEnumerator(Of PendingExport).Current
            Get
                If _IsLocked Then
                    With _rows
                        Dim row As dsPendingExports.PendingExportsRow = _rows(_iCurrentRow)
                        Dim item As New PendingExport(row)
                        .Item(_iCurrentRow) = row
                        Return item
                    End With
                Else
                    ' Filter changes made during the loop take effect on the next read, because
                    ' the parent is consulted every time.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Dim row As dsPendingExports.PendingExportsRow = _ParentList.FilteredRows(_iCurrentRow)
                            Dim item As New PendingExport(row)
                            .Item(_iCurrentRow) = row
                            Return item
                        End With
                    Else
                        Dim row As dsPendingExports.PendingExportsRow = _ParentList._table.Item(_iCurrentRow)
                        Return New PendingExport(row)
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of PendingExport).MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The end check uses the parent's Count at each step, so the stopping point shifts
                ' if the list changes mid-loop.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If

        End Function

        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of PendingExport).Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
