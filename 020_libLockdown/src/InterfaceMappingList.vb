' Holds a typed in-memory table of interface mapping rows and exposes it as a collection of
' InterfaceMapping wrappers. The DBFind overloads add search parameters to the shared global
' Database object and then fill the dataset through the InterfaceMappings adapter, while
' FindByFindType searches only rows already loaded. Items and enumerators build a fresh
' InterfaceMapping around a row on each request, so edits made through them go into the underlying
' rows. Enumeration reads either the live table, following the base class filter, or a locked
' snapshot taken with DataTable.Select.
Imports clDatabase

Public Class InterfaceMappingList
    Inherits TableCollectionBase(Of InterfaceMapping)

#Region "Member Variables"
    ''' <summary>
    ''' Typed dataset owned by this list; NewInterfaceMapping builds new items against it and DBFind
    ''' fills it.
    ''' </summary>
    Protected _ds As dsInterfaceMappings
    ''' <summary>
    ''' The dataset's InterfaceMappings table, used for indexing, row selects and removal.
    ''' </summary>
    Protected _table As dsInterfaceMappings.InterfaceMappingsDataTable
#End Region

    Public Sub New()
        _ds = New dsInterfaceMappings
        _table = _ds.InterfaceMappings
        ' Gives the first auto-increment column of the dataset's first table a seed and step of
        ' -1, so locally created rows get keys -1, -2, -3 and so on, distinct from any
        ' non-negative keys loaded from the database.
        Dim C As DataColumn
        For Each C In _ds.Tables(0).Columns
            If C.AutoIncrement = True Then
                C.AutoIncrementSeed = -1
                C.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Registers the dataset and table with the base class fields so inherited collection code
        ' works on the same data.
        _Baseds = _ds
        Basetable = _table
    End Sub

#Region "New Item Functions"
    ''' <summary>
    ''' Builds a new InterfaceMapping bound to this list's dataset.
    ''' </summary>
    Public Function NewInterfaceMapping() As InterfaceMapping
        Return New InterfaceMapping(_ds)
    End Function
#End Region

    '**************************************************************************
    '* Database Searchers
    '**************************************************************************
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value As Object) As Object
        ' Loads rows from the database by one value. When ClearRecords is True the loaded rows are
        ' cleared first, and the cursor is reset to 0 either way. Each case adds its parameters to
        ' the shared Database object, and they must be in place before DBSelectQuery fills _ds
        ' through the InterfaceMappings adapter. An unhandled find type throws before any
        ' parameter is added or any query runs.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim DA As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.InterfaceMappings.DataAdapter
        If ClearRecords = True Then Clear()
        _iCurrentRow = 0
        Select Case DBFindType
            Case DBFindEnum.ByInterfaceMappingID
                db.AddSelectParameter("InterfaceMappingID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByExportID
                db.AddSelectParameter("ExportID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            ' Value is tested with InList against Mapping1ID, and the fixed filters ExportID = 0
            ' and InterfaceType = 2 apply alongside it, so all three conditions are sent together.
            Case DBFindEnum.ByMapping1IDListUnexportedGenericBill
                db.AddSelectParameter("Mapping1ID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ExportID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("InterfaceType", 2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            ' Restricts the search to the VendingMachineHold interface type and matches Value
            ' against Mapping1ID.
            Case DBFindEnum.ByVendingMachineID
                db.AddSelectParameter("InterfaceType", InterfaceMapping.InterfaceTypes.VendingMachineHold, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Mapping1ID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case Else
                Throw New Exception("Unhandled Single Parameter DBFind Query")
        End Select
        db.DBSelectQuery(ClearRecords, _ds, DA)
    End Function

    ''' <summary>
    ''' Two-value variant in which Value1 is always the InterfaceType and Value2 is the ExportID or
    ''' the Mapping1ID, depending on the find type. Clearing and the cursor reset work as in the
    ''' single-value overload.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object
        Dim db As Database = Globals.GlobalSettings.Database
        Dim DA As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.InterfaceMappings.DataAdapter
        If ClearRecords = True Then Clear()
        _iCurrentRow = 0
        Select Case DBFindType
            Case DBFindEnum.ByInterfaceTypeAndExportID
                db.AddSelectParameter("InterfaceType", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ExportID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByInterfaceTypeAndMapping1ID
                db.AddSelectParameter("InterfaceType", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Mapping1ID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case Else
                Throw New Exception("Unhandled 2 Parameter DBFind Query")
        End Select
        db.DBSelectQuery(ClearRecords, _ds, DA)
    End Function

    ''' <summary>
    ''' Three-value variant that matches InterfaceType, Mapping1ID and Mapping2ID from Value1,
    ''' Value2 and Value3 in that order. It accepts only ByInterfaceTypeAndMapping1IDAndMapping2ID.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, _
            ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        Dim db As Database = Globals.GlobalSettings.Database
        Dim DA As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.InterfaceMappings.DataAdapter
        If ClearRecords = True Then Clear()
        _iCurrentRow = 0
        Select Case DBFindType
            Case DBFindEnum.ByInterfaceTypeAndMapping1IDAndMapping2ID
                db.AddSelectParameter("InterfaceType", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Mapping1ID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Mapping2ID", Value3, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case Else
                Throw New Exception("Unhandled 3 Parameter DBFind Query")
        End Select
        db.DBSelectQuery(ClearRecords, _ds, DA)
    End Function

    ''' <summary>
    ''' Joins the Mapping1ID of each item from the live enumerator into a parenthesised comma list,
    ''' so an active filter limits what is included. The leading -1 keeps the list non-empty: no
    ''' items give "(-1)", and items with IDs 5 and 9 give "(-1,5,9)".
    ''' </summary>
    Public Function BuildMapping1IDList() As String
        Dim sb As New Text.StringBuilder
        sb.Append("(-1")
        For Each i As InterfaceMapping In Me
            sb.Append(",")
            sb.Append(i.Mapping1ID)
        Next
        sb.Append(")")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Builds the same shape of list as BuildMapping1IDList, but from Mapping2ID.
    ''' </summary>
    Public Function BuildMapping2IDList() As String
        Dim sb As New Text.StringBuilder
        sb.Append("(-1")
        For Each i As InterfaceMapping In Me
            sb.Append(",")
            sb.Append(i.Mapping2ID)
        Next
        sb.Append(")")
        Return sb.ToString
    End Function

#Region "Find and Collection Functions"
    ''' <summary>
    ''' Searches only the rows already loaded in _table, not the database, through a
    ''' DataTable.Select expression. For example, Value 42 yields "Mapping1ID = 42". Because Value
    ''' is concatenated as text, it must format as a valid expression value.
    ''' </summary>
    Public Function FindByFindType(ByVal FindType As FindEnum, ByVal Value As Object) As InterfaceMapping
        Dim rows() As dsInterfaceMappings.InterfaceMappingsRow

        Select Case FindType
            Case FindEnum.ByMapping1ID
                rows = _table.Select("Mapping1ID = " + Value.ToString)
            Case Else

        End Select
        ' GetUpperBound(0) is the last index. A result of 1 or more means at least two matches,
        ' which throws, and -1 means no match, which returns Nothing, so only a single matching
        ' row is wrapped and returned.
        If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple InterfaceMappings found with the same identifiers.")
        If rows.GetUpperBound(0) < 0 Then Return Nothing

        Return New InterfaceMapping(rows(0))
    End Function
#End Region

    Public Enum FindEnum
        ByMapping1ID
    End Enum

    Public Enum DBFindEnum
        ByInterfaceMappingID
        ByExportID
        ByInterfaceTypeAndExportID
        ByInterfaceTypeAndMapping1IDAndMapping2ID
        ByInterfaceTypeAndMapping1ID
        ByMapping1IDListUnexportedGenericBill
        ByVendingMachineID
    End Enum

#Region "Base Member Overloads"
    ''' <summary>
    ''' Lets base class code reach items by index through the typed Item property.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Creates a fresh InterfaceMapping around the row on every call, so two reads of the same
    ''' index give separate wrappers over one row. When a filter is active, the index counts within
    ''' FilteredRows rather than the whole table.
    ''' </summary>
    Public Overloads ReadOnly Property Item(ByVal index As Integer) As InterfaceMapping
        Get
            If _bFilterActive = False Then
                Return New InterfaceMapping(_table(index))
            Else
                Return New InterfaceMapping(DirectCast(Me.FilteredRows(index), dsInterfaceMappings.InterfaceMappingsRow))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Accepts only objects whose runtime type is exactly InterfaceMapping, so subclasses are
    ''' rejected too, and adds the wrapper's row to this list's table.
    ''' </summary>
    Public Overloads Overrides Sub Add(ByVal value As InterfaceMapping)
        If value.GetType Is GetType(InterfaceMapping) Then
            _table.AddInterfaceMappingsRow(CType(value.DataRow, dsInterfaceMappings.InterfaceMappingsRow))
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, InterfaceMapping))
    End Sub

    ''' <summary>
    ''' Matches rows by InterfaceMappingID and removes the first match. The loop exits right after
    ''' the removal, so it never carries on over the changed row collection. Returns False when
    ''' nothing matches, because the result is then never set.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As InterfaceMapping) As Boolean
        'if filter is added to _ds, remove will cause error
        If _bFilterActive = True Then Throw New Exception("Remove attempted with filter active.")
        Dim row As dsInterfaceMappings.InterfaceMappingsRow
        For Each row In _table.Rows
            With row
                If .InterfaceMappingID = value.InterfaceMappingID Then
                    _table.Rows.Remove(row)
                    Remove = True
                    Exit For
                End If
            End With
        Next
    End Function

    ''' <summary>
    ''' Live enumerator that reads the list by index at each step, so rows added or removed during a
    ''' loop shift what it yields.
    ''' </summary>
    Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of InterfaceMapping)
        Return New InterfaceMappingEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Locked enumerator that snapshots the rows matching the current filter and sort when it is
    ''' created, so later additions or removals in the table do not change what it walks.
    ''' </summary>
    Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of InterfaceMapping)
        Return New InterfaceMappingEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Works like GetLockedEnumerator but lets the caller choose the DataViewRowState, for example
    ''' to see only added or deleted rows.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        Return New InterfaceMappingEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    ''' <summary>
    ''' Walks an InterfaceMappingList either through a fixed array of rows or through the parent
    ''' list live.
    ''' </summary>
    Public Class InterfaceMappingEnumerator
        Implements System.Collections.Generic.IEnumerator(Of InterfaceMapping)
        ''' <summary>
        ''' Starts before the first item, so the first MoveNext lands on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As InterfaceMappingList
        Private _Rows() As DataRow
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of InterfaceMapping).Dispose
        End Sub


        ''' <summary>
        ''' Only the locked mode uses filter, sort and View, selecting rows once into _Rows. In
        ''' unlocked mode _Rows stays Nothing, and the parent's own filter state decides what
        ''' Current returns.
        ''' </summary>
        Public Sub New(ByVal table As dsInterfaceMappings.InterfaceMappingsDataTable, ByVal ParentList As InterfaceMappingList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            If IsLocked = True Then
                _Rows = table.Select(filter, sort, View)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As InterfaceMapping Implements System.Collections.Generic.IEnumerator(Of InterfaceMapping).Current
            Get
                ' Each access wraps the row at the cursor in a new InterfaceMapping, and unlocked
                ' mode re-checks the parent's filter on every access.
                If _IsLocked = True Then
                    Return New InterfaceMapping(DirectCast(_Rows(_iCurrentRow), dsInterfaceMappings.InterfaceMappingsRow))
                Else
                    If _ParentList.IsFilterActive = True Then
                        Return New InterfaceMapping(DirectCast(_ParentList.FilteredRows(_iCurrentRow), dsInterfaceMappings.InterfaceMappingsRow))
                    Else
                        Return New InterfaceMapping(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of InterfaceMapping).MoveNext
            ' Advances first, then compares against the snapshot length or the parent's current
            ' Count. With 3 items, indexes 0, 1 and 2 return True and index 3 returns False.
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _Rows.Length - 1 Then Return False Else Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False Else Return True
            End If
        End Function

        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of InterfaceMapping).Reset
            ' Moves back to before the first item, but a locked snapshot is not taken again.
            _iCurrentRow = -1
        End Sub
    End Class
#End Region

End Class
