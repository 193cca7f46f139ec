' Holds CheckGroup records in a typed dataset table and wraps each row in a new CheckGroup
' whenever it is read. DBFind loads rows by adding one search parameter to the shared Database
' object and then running its select into this list's dataset. Find, Item, Add and Remove work
' only on the rows already in memory. The nested enumerator reads the live table, the parent's
' filtered rows while a filter is active, or a snapshot taken with the current filter and sort for
' locked enumeration.
Imports System.Collections.Generic
Imports clDatabase

Public Class CheckGroupList
    Inherits TableCollectionBase(Of CheckGroup)
    Protected _ds As dsCheckGroups
    Protected _table As dsCheckGroups.CheckGroupsDataTable

    Public Enum DBFindEnum
        All
        ByID
        ByBankAccountID
    End Enum

    Public Sub New()
        MyBase.New()
        _ds = New dsCheckGroups
        _table = _ds.CheckGroups

        'Get Autoincrement seed and step from dataset
        For Each col As DataColumn In _ds.Tables(0).Columns
            ' Only the first auto-increment column of the first table is changed, because of Exit
            ' For. Seed -1 and step -1 give locally created rows IDs -1, -2, -3 and so on, which
            ' cannot clash with positive keys loaded from the database.
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub
    Public Function NewCheckGroups() As CheckGroup
        Return New CheckGroup(_ds)

    End Function
    ''' <summary>
    ''' Adds exactly one search parameter for the chosen Type, then runs DBSelectQuery into _ds and
    ''' passes ClearRecords through. The parameter must be added before the query runs. All is
    ''' written as GroupID greater than 0, which matches every positive key. A Type outside the
    ''' three cases adds no parameter.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim DB As clDatabase.Database
        Dim da As System.Data.IDbDataAdapter
        DB = Globals.GlobalSettings.Database
        da = Globals.GlobalSettings.Database.TableAdapters.CheckGroups.DataAdapter
        Me._iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.All
                DB.AddSelectParameter("GroupID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByID
                DB.AddSelectParameter("GroupID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByBankAccountID
                DB.AddSelectParameter("BankAccountID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        End Select

        DB.DBSelectQuery(ClearRecords, _ds, da)

    End Function
    ''' <summary>
    ''' GetUpperBound(0) is one less than the number of matches. No match gives -1 and returns
    ''' Nothing, one match gives 0 and returns a wrapper, and two matches give 1 and throw.
    ''' </summary>
    Public Function Find(ByVal GroupID As Integer) As CheckGroup
        Dim rows() As dsCheckGroups.CheckGroupsRow

        rows = _table.Select("GroupID = " & GroupID.ToString)
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple CheckGroups found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New CheckGroup(rows(0))
        End If
    End Function
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Without a filter, index counts rows of the whole table. With a filter active, index counts
    ''' positions in FilteredRows, so the same index can select a different row. Setting always
    ''' throws.
    ''' </summary>
    Shadows Property Item(ByVal index As Integer) As CheckGroup
        Get
            Dim Row As dsCheckGroups.CheckGroupsRow
            If Not _bFilterActive Then
                Row = _table(index)
                Return New CheckGroup(Row)
            Else
                With FilteredRows
                    Row = CType(.Item(index), dsCheckGroups.CheckGroupsRow)
                    Dim temp As New CheckGroup(Row)
                    .Item(index) = Row
                    Return temp
                End With

            End If
        End Get
        Set(ByVal Value As CheckGroup)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' Accepts only values whose runtime type is exactly CheckGroup, compared against a throwaway
    ''' instance, so derived types are rejected.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As CheckGroup)
        Dim pt As New CheckGroup

        If value.GetType() Is pt.GetType() Then
            _table.AddCheckGroupsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(DirectCast(value, CheckGroup))
    End Sub
    ''' <summary>
    ''' Throws while a filter is active. Otherwise it removes the first row with a matching GroupID
    ''' and stops. It returns True only when a row was removed and otherwise leaves the default
    ''' False. Rows.Remove takes the row out of the table rather than marking it Deleted.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As CheckGroup) As Boolean

        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each row As dsCheckGroups.CheckGroupsRow In _table.Rows
            If row.GroupID = value.GroupID Then
                _table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next
    End Function
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of CheckGroup)
        Return New CheckGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' Locked enumeration fixes the rows that match the current filter and sort at the moment of
    ''' this call.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of CheckGroup)
        Return New CheckGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Position starts at -1, so MoveNext must run before Current. In unlocked mode every Current
    ''' call rechecks the parent's filter state, and MoveNext stops at the parent's Count.
    ''' </summary>
    Public Class CheckGroupsEnumerator
        Implements IEnumerator(Of CheckGroup)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As CheckGroupList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsCheckGroups.CheckGroupsDataTable, _
                        ByVal ParentList As CheckGroupList, _
                        ByVal filter As String, _
                        ByVal sort As String, _
                        ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As CheckGroup Implements System.Collections.Generic.IEnumerator(Of CheckGroup).Current
            Get
                Dim Row As dsCheckGroups.CheckGroupsRow
                If _IsLocked Then
                    With _rows
                        Row = CType(.Item(_iCurrentRow), dsCheckGroups.CheckGroupsRow)
                        Dim temp As New CheckGroup(Row)
                        .Item(_iCurrentRow) = Row
                        Return temp
                    End With

                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Row = CType(.Item(_iCurrentRow), dsCheckGroups.CheckGroupsRow)
                            Dim temp As New CheckGroup(Row)
                            .Item(_iCurrentRow) = Row
                            Return temp
                        End With
                    Else
                        Row = _ParentList._table.Item(_iCurrentRow)
                        Return New CheckGroup(Row)
                    End If


                End If


            End Get
        End Property

        ''' <summary>
        ''' Advances first, then checks the bound. With three rows, positions 0, 1 and 2 return
        ''' True, and the fourth call, at position 3, returns False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                End If
                Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                End If
                Return True

            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

End Class
