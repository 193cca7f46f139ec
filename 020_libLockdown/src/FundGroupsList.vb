' Holds a typed dataset of fund group rows and exposes them as FundGroup objects, loading them
' from the database through clDatabase search parameters chosen by DBFindEnum. DBFind clears the
' list before every query, so each call replaces the earlier contents instead of adding to them.
' The string builders turn the loaded IDs into a quoted SQL IN list. The nested enumerator either
' follows the live table and the list's filter, or walks a snapshot taken with a chosen row state.
' Add copies a row owned by another table, so a group loaded elsewhere can still be placed here.
Option Explicit On

Imports clDatabase
Public Class FundGroupsList
    Inherits TableCollectionBase(Of FundGroup)
    ' put these declarations at top of all subclasses
    '   protected members are a one-to-one correlation with the database table that is attached
    '   defines that all access to data will be performed via the datatable
    '   uses the dsFundGroups dataset made by the dsFundGroups class that is made with the 
    '       CollectionTemplate tool


    Protected _ds As dsFundGroups
    Protected _table As dsFundGroups.FundGroupsDataTable

    ''' <summary>
    ''' Column names passed as search parameter names in DBFind.
    ''' </summary>
    Private cFundGroupID As String = "FundGroupID"
    Private cName As String = "Name"
    Private cIsActive As String = "IsActive"
    Private cPreventSweep As String = "PreventSweep"

    ''' <summary>
    ''' Same setup as EntityMessageList: a private dataset, its first auto-increment column counting
    ''' down from -1, then the dataset and table handed to the base class.
    ''' </summary>
    Public Sub New()
        _ds = New dsFundGroups
        _table = _ds.FundGroups

        'configure compile so that when new records are added, they are numberically lower than any actual values

        Dim myDataColumn As DataColumn
        For Each myDataColumn In _ds.Tables(0).Columns
            If myDataColumn.AutoIncrement Then
                myDataColumn.AutoIncrementSeed = -1
                myDataColumn.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' if more than one autoincrement column available, repeat

        ' end of boilerplate code

        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' Each ID is wrapped in single quotes, so groups 3 and 8 give "('-1','3','8')" and an empty
    ''' list gives "('-1')". Iteration goes through GetEnumerator, so an active filter limits which
    ''' IDs appear.
    ''' </summary>
    Public Function BuildFundGroupIDListString() As String
        ' return a string of fund group keys, comma separated, single quoted, in parens
        ' -- for use in SQL ... WHERE FundGroupID in ({return string}) 
        ' always add '-1' at start of list because in SQL, you never want an empty string
        ' and no FundGroupID will ever be '-1'
        Dim strResult As String

        strResult = "('-1"
        For Each FundGroup As FundGroup In Me
            strResult &= "','" & FundGroup.FundGroupID
        Next
        strResult &= "')"
        Return strResult
    End Function

    ''' <summary>
    ''' Loads a new list with the ActiveSweepable_InactiveNonSweep_OrderedByName search and formats
    ''' it the way BuildFundGroupIDListString does; no existing list is read or changed.
    ''' </summary>
    Public Shared Function GetSweepableFundGroupsString() As String
        Dim fgl As New FundGroupsList
        fgl.DBFind(FundGroupsList.DBFindEnum.ActiveSweepable_InactiveNonSweep_OrderedByName, Nothing)

        Dim strResult As String = "('-1"
        For Each fg As FundGroup In fgl
            strResult &= "','" & fg.FundGroupID
        Next
        strResult &= "')"
        Return strResult
    End Function

    ''' <summary>
    ''' Value is used only by ByFundGroupID and ByFundGroupName.
    ''' </summary>
    Public Sub DBFind(Type As DBFindEnum, Optional Value As Object = Nothing)
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.FundGroups.DataAdapter

        ' Emptying the list first means the results replace earlier contents; DBSelectQuery below
        ' is also given True.
        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByFundGroupID
                db.AddSelectParameter(cFundGroupID, Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.All_OrderedByName
                ' NoTest with an empty value adds only ascending ordering on Name, with no
                ' condition.
                db.AddSelectParameter(cName, "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
            Case DBFindEnum.AllActive_OrderedByName
                db.AddSelectParameter(cIsActive, True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter(cName, "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
            Case DBFindEnum.AllActive_Sweepable_OrderedByName
                db.AddSelectParameter(cIsActive, True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter(cPreventSweep, False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter(cName, "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
            Case DBFindEnum.ByFundGroupName
                db.AddSelectParameter(cName, Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ActiveSweepable_InactiveNonSweep_OrderedByName
                ' Group 1 sits under group 0 with Or, and groups 2 and 3 sit under group 1 with
                ' And. Group 2 pairs IsActive True with PreventSweep False, and group 3 pairs
                ' IsActive False with PreventSweep True.
                db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)

                db.AddSelectGroup(2, 1, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter(cIsActive, True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter(cPreventSweep, False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 2)

                db.AddSelectGroup(3, 1, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter(cIsActive, False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 3)
                db.AddSelectParameter(cPreventSweep, True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 3)

                ' The Name ordering goes into group 0, outside the nested groups.
                db.AddSelectParameter(cName, "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)


        End Select

        db.DBSelectQuery(True, _ds, da)
    End Sub


    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index refers to FilteredRows when a filter is on and to the whole table otherwise. Each
    ''' read builds a new FundGroup over the row.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As FundGroup
        Get
            Dim row As dsFundGroups.FundGroupsRow

            If _bFilterActive = False Then
                row = _table(index)
                '        comment - first, getting table row object
                Return New FundGroup(row)
                '        second, creating properly typed data object from table object (which we created above)
            Else
                Return New FundGroup(FilteredRows(index))
            End If


        End Get
        Set(ByVal Value As FundGroup)
            ' Assignment by index is refused.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As FundGroup)
        Dim PassedTypeTest As New FundGroup
        ' Only the exact FundGroup type passes; derived types throw.
        If value.GetType Is PassedTypeTest.GetType Then
            If value.DataRow.Table Is _table Then
                _table.AddFundGroupsRow(CType(value.DataRow, dsFundGroups.FundGroupsRow))
            Else
                ' ImportRow copies the row's values and state into this table, because a row owned
                ' by another table cannot be added directly. The FundGroup passed in still refers
                ' to its original row.
                _table.ImportRow(value.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    Public Overrides Sub Remove(ByVal value As Object)

        Remove(CType(value, FundGroup))

    End Sub

    ''' <summary>
    ''' Matches on FundGroupID and removes only the first match. Rows.Remove detaches the row rather
    ''' than marking it Deleted, and returning at once avoids going on with the For Each over a
    ''' changed collection.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As FundGroup) As Boolean
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim row As dsFundGroups.FundGroupsRow
        'this needs to find a corresponding datarow to bRowDeleted from the datatable
        'then bRowDeleted it from the datatable

        For Each row In _table.Rows
            If row.FundGroupID = value.FundGroupID Then
                _table.Rows.Remove(row)
                Return True
            End If
        Next
        ' Reached when no row has that ID.
        Return False

    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of FundGroup)
        ' An unlocked enumerator reads the live table on each step; the row state argument matters
        ' only for locked ones.
        Return New FundGroupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of FundGroup)
        Return New FundGroupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Takes a locked snapshot for a row state the caller chooses, for example
    ''' DataViewRowState.Added to visit only rows added since the last AcceptChanges. It returns the
    ''' non-generic interface.
    ''' </summary>
    Public Function GetLockedEnumeratorView(View As DataViewRowState) As System.Collections.IEnumerator
        Return New FundGroupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function


    Public Class FundGroupEnumerator
        Implements System.Collections.Generic.IEnumerator(Of FundGroup)

        Private _iCurrentRow As Integer = -1

        Private _ParentList As FundGroupsList

        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of FundGroup).Dispose
        End Sub

        Public Sub New(table As dsFundGroups.FundGroupsDataTable, ParentList As FundGroupsList, filter As String, sort As String, IsLocked As Boolean, View As DataViewRowState)
            If IsLocked Then
                ' The snapshot applies the list's filter and sort as well as the chosen row state.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Before the first MoveNext, or once MoveNext returns False, the index is out of range and
        ''' the lookup throws.
        ''' </summary>
        Public ReadOnly Property Current() As FundGroup Implements System.Collections.Generic.IEnumerator(Of FundGroup).Current
            Get
                Dim oFundGroup As FundGroup
                If _IsLocked Then
                    oFundGroup = New FundGroup(CType(_rows(_iCurrentRow), dsFundGroups.FundGroupsRow))
                    Return oFundGroup
                Else
                    If _ParentList.IsFilterActive Then
                        oFundGroup = New FundGroup(CType(_ParentList.FilteredRows(_iCurrentRow), dsFundGroups.FundGroupsRow))
                        Return oFundGroup
                    Else
                        oFundGroup = New FundGroup(_ParentList._table(_iCurrentRow))
                        Return oFundGroup
                    End If

                End If

            End Get
        End Property

        ''' <summary>
        ''' Starting at -1, the first call moves to row 0; an unlocked enumerator checks against the
        ''' parent's Count on every call.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of FundGroup).MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                End If
            End If
            Return True
        End Function


        ''' <summary>
        ''' A locked snapshot is not taken again, so a reset walks the same rows.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of FundGroup).Reset
            _iCurrentRow = -1
        End Sub

    End Class

    ''' <summary>
    ''' Values after ByFundGroupID are implicit, 1 to 5 in order, so inserting a member in the
    ''' middle renumbers every member after it.
    ''' </summary>
    Public Enum DBFindEnum
        ByFundGroupID = 0
        All_OrderedByName
        AllActive_OrderedByName
        AllActive_Sweepable_OrderedByName
        ByFundGroupName
        ActiveSweepable_InactiveNonSweep_OrderedByName
    End Enum


End Class
