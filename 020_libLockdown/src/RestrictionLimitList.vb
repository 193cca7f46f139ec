' Wraps a typed RestrictionLimits data table as a collection of RestrictionLimit objects: DBFind
' fills it from the database, and the Find methods pick single rows out of the loaded table with
' in-memory Select expressions. The indexer and the enumerator wrap rows on demand, reading either
' the whole table or the base class's filtered rows depending on whether a filter is active.
' GetLimitsForRestrictionWithOverrides copies one restriction's limits out of a cache list, then
' recursively gathers the limits of each active overriding restriction and swaps them in entry by
' entry. Remove refuses to run while a filter is active, so the override merge turns its filter
' off before removing a row.
Imports clDatabase

Public Class RestrictionLimitList
    Inherits TableCollectionBase(Of RestrictionLimit)

    ''' <summary>
    ''' Locally created rows get IDs counting down from -1 (-1, -2, -3 ...) instead of the default
    ''' upward count, because the first auto-increment column found gets seed and step -1.
    ''' </summary>
    Sub New()
        MyBase.New()
        _ds = New dsRestrictionLimits()
        _table = _ds.RestrictionLimits

        For Each col As DataColumn In _ds.Tables(0).Columns
            If (col.AutoIncrement) Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                ' Only the first auto-increment column is adjusted; the loop stops there.
                Exit For
            End If
        Next
        ' The base class is given the same dataset and table objects, so its filter and count
        ' logic work on the rows this class reads and writes.
        _Baseds = _ds
        Basetable = _table
    End Sub

    Protected _ds As dsRestrictionLimits
    Protected _table As dsRestrictionLimits.RestrictionLimitsDataTable

    Public Function NewRestrictionLimit() As RestrictionLimit

        Return New RestrictionLimit(_ds)

    End Function

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByRestrictionID = 3
        InvolvesProducts = 4
    End Enum
    ''' <summary>
    ''' The list is emptied and reloaded on each call. All selects IDs greater than 0, and
    ''' InvolvesProducts sets up an OR group of ProductID &gt; 0 and PropertyGroupID &gt; 0
    ''' conditions before running the query with no single-column test. The function has no Return,
    ''' so callers get Nothing and read the results through this list.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As Database = Globals.GlobalSettings.Database

        Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.RestrictionLimits.DataAdapter

        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, adapter, "RestrictionLimitID", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.All
                db.DBSelectQuery(True, _ds, adapter, "RestrictionLimitID", "0", SearchParameter.ParamTestEnum.GreaterThan)

            Case DBFindEnum.ByRestrictionID
                db.DBSelectQuery(True, _ds, adapter, "RestrictionID", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.InvolvesProducts
                db.AddSelectGroup(0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("ProductID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("PropertyGroupID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.DBSelectQuery(True, _ds, adapter)


        End Select

    End Function

    ''' <summary>
    ''' GetUpperBound(0) gives -1 for no match, 0 for one and 1 or more for several, e.g. three
    ''' matching rows give 2 and raise the exception. So the result is Nothing, one wrapped row, or
    ''' an error.
    ''' </summary>
    Public Function FindProduct(RestrictionID As Integer, ProductID As Integer) As RestrictionLimit
        Dim rows() As dsRestrictionLimits.RestrictionLimitsRow

        rows = _table.Select("RestrictionID = " & RestrictionID.ToString & " AND ProductID = " & ProductID.ToString)
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restrictionlimits found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New RestrictionLimit(rows(0))
        End If

    End Function


    Public Enum FindEnum
        ByProductID = 1
        ByProductGroupID = 2
        ByType = 3
        ByRestrictionIDAndType = 4
    End Enum

    ''' <summary>
    ''' Value is concatenated straight into the Select expression, and Value2 is read only for
    ''' ByRestrictionIDAndType. The same zero, one or many rule as FindProduct decides the result.
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object, Optional Value2 As Object = Nothing) As RestrictionLimit
        Dim rows() As dsRestrictionLimits.RestrictionLimitsRow

        Select Case Type
            Case FindEnum.ByProductID
                rows = _table.Select("ProductID = " & Value.ToString)
            Case FindEnum.ByProductGroupID
                rows = _table.Select("ProductGroupID = " & Value)
            Case FindEnum.ByType
                rows = _table.Select("LimitType = " & Value)
            Case FindEnum.ByRestrictionIDAndType
                rows = _table.Select("RestrictionID = " & Value & " AND LimitType = " & Value2)
        End Select
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restrictionlimits found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New RestrictionLimit(rows(0))
        End If

    End Function

    ''' <summary>
    ''' Unlike FindPropertyGroup, this matches on ProductGroupID alone and does not test LimitType,
    ''' so two group rows with different limit types for one restriction trigger the exception.
    ''' </summary>
    Public Function FindGroup(RestrictionID As Integer, ProductGroupID As Integer) As RestrictionLimit
        Dim rows() As dsRestrictionLimits.RestrictionLimitsRow

        rows = _table.Select("RestrictionID = " & RestrictionID.ToString & " AND ProductGroupID = " & ProductGroupID.ToString)
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restrictionlimits found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New RestrictionLimit(rows(0))
        End If

    End Function
    ''' <summary>
    ''' The LimitType test restricts the match to SinglePropertyGroup rows, so other limit types on
    ''' the same property group are ignored.
    ''' </summary>
    Public Function FindPropertyGroup(RestrictionID As Integer, PropertyGroupID As Integer) As RestrictionLimit
        Dim rows() As dsRestrictionLimits.RestrictionLimitsRow

        rows = _table.Select("RestrictionID = " & RestrictionID.ToString & " AND PropertyGroupID = " & PropertyGroupID.ToString & " AND LimitType = " & RestrictionLimit.RestrictionLimitType.SinglePropertyGroup)
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restrictionlimits found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New RestrictionLimit(rows(0))
        End If

    End Function

    ''' <summary>
    ''' Concatenating the enum into the string writes its numeric value, which is what the LimitType
    ''' column is compared against.
    ''' </summary>
    Public Function FindTotal(RestrictionID As Integer, Type As RestrictionLimit.RestrictionLimitType) As RestrictionLimit
        Dim rows() As dsRestrictionLimits.RestrictionLimitsRow

        rows = _table.Select("RestrictionID = " & RestrictionID.ToString & " AND LimitType = " & Type)
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple restrictionlimits found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New RestrictionLimit(rows(0))
        End If

    End Function

    ''' <summary>
    ''' Public entry point; starts the recursion depth at 0.
    ''' </summary>
    Public Shared Function GetLimitsForRestrictionWithOverrides(RestrictionToLoad As Restriction, AllAssignedRestrictions As RestrictionList, LimitCache As RestrictionLimitList, OverrideCache As RestrictionOverrideList) As RestrictionLimitList
        Return GetLimitsForRestrictionWithOverrides(RestrictionToLoad, AllAssignedRestrictions, LimitCache, OverrideCache, 0)
    End Function
    ''' <summary>
    ''' Builds a fresh list on every level, so a caller's list is never filtered or changed by the
    ''' merge.
    ''' </summary>
    Private Shared Function GetLimitsForRestrictionWithOverrides(RestrictionToLoad As Restriction, AllAssignedRestrictions As RestrictionList, LimitCache As RestrictionLimitList, OverrideCache As RestrictionOverrideList, RecursionCount As Integer) As RestrictionLimitList
        Dim ReturnList As New RestrictionLimitList
        Dim OverridingRestriction As Restriction

        ' An override chain that loops, such as A overridden by B and B overridden by A, keeps
        ' recursing until the depth reaches 51 and this exception stops it.
        If RecursionCount > 50 Then
            Throw New Exception("Possible Loop detected in Restriction Overrides.  Current Restriction is " & RestrictionToLoad.Name)
        End If

        'ReturnList is a new RestrictionLimitList which has no filter applied to the underlying table.
        'LimitCache is a RestrictionLimitList.  Filter on the underlying table may be applied.
        'First we will set up the returnlist with any limits based on the current Restriction.  We keep a Filter active on the underlying
        'table.
        'Second, We are going to look at each of the restrictions that this one overrides.  For each of these we will fetch the limits,
        'including any overides for those.  Working from the top down we will then override the limit by first removing any entry for
        'the same product/productgroup/propertygroup/limittype based on the current filter, then copy the new entries into the return list.
        LimitCache.CopyInto(ReturnList.BaseDataset, "RestrictionID = " & RestrictionToLoad.RestrictionID, DataViewRowState.CurrentRows)

        ' Overrides are walked in ascending RestrictionOverrideID order. A later override removes
        ' and replaces any entry an earlier one wrote for the same key, so the highest ID wins.
        OverrideCache.ActivateFilter("OverriddenRestrictionID = " & RestrictionToLoad.RestrictionID, "RestrictionOverrideID ASC")
        For Each RestrictionOverride As RestrictionOverride In OverrideCache
            ' Find returns Nothing when the overriding restriction is not among the assigned ones,
            ' and the check below then skips it.
            OverridingRestriction = AllAssignedRestrictions.Find(RestrictionOverride.OverrideRestrictionID)
            'Make sure that if the overriding restriction is not active by time or max transactions that we dont get those limits
            'in the overriding restriction and insert them into the assigned list.
            'We will also not load limits for the own restrictionid unless some logic is written to handle it.
            If OverridingRestriction IsNot Nothing AndAlso
               OverridingRestriction.RestrictionID <> RestrictionToLoad.RestrictionID AndAlso
               OverridingRestriction.IsActiveToday Then
                ' The recursive call activates its own filter on the override list it receives.
                ' Handing it an unfiltered copy keeps the filter this loop is enumerating under
                ' from being changed underneath it.
                Dim NewOverrides As New RestrictionOverrideList

                OverrideCache.CopyInto(NewOverrides.BaseDataset, "")

                Dim NewList = GetLimitsForRestrictionWithOverrides(OverridingRestriction, AllAssignedRestrictions, LimitCache, NewOverrides, RecursionCount + 1)

                For Each NewLimit As RestrictionLimit In NewList
                    ' Matches on all four key columns, e.g. a new limit with ProductID 5, group 0,
                    ' property group 0 and type 2 displaces only an existing entry with those same
                    ' four values.
                    ReturnList.ActivateFilter("(ProductID = " & NewLimit.ProductID & ") AND (ProductGroupID = " & NewLimit.ProductGroupID & ") AND (PropertyGroupID = " & NewLimit.PropertyGroupID & ") AND (LimitType = " & NewLimit.LimitType & ")")
                    If ReturnList.Count > 1 Then
                        Throw New Exception("Multiple Restriction Limits found during override")
                    ElseIf ReturnList.Count = 1 Then
                        ' The row is taken while the filter is active, and the filter is dropped
                        ' before Remove because Remove throws when a filter is on. Remove then
                        ' finds the row by its RestrictionLimitID.
                        Dim row As Object = ReturnList(0)
                        ReturnList.DeactivateFilter()
                        ReturnList.Remove(row)
                    Else
                        ' The filter is turned off on this path too, so ReturnList is unfiltered
                        ' when the new row is copied in.
                        ReturnList.DeactivateFilter()
                    End If

                    'Copy This new row into the return list
                    NewList.CopyInto(ReturnList.BaseDataset, "RestrictionLimitID = " & NewLimit.RestrictionLimitID)
                Next
            End If
        Next
        Return ReturnList
    End Function
    ''' <summary>
    ''' The string is built for an IN test. The leading -1 keeps it valid when the list is empty,
    ''' giving "(-1)", while limits for restrictions 4 and 9 give "(-1,4,9)". Duplicates are kept,
    ''' and with a filter active only filtered rows contribute.
    ''' </summary>
    Public Function BuildRestrictionIDList() As String
        Dim sb As New System.Text.StringBuilder

        sb.Append("(-1")

        'Add all of the Restriction IDs to the in filter
        For Each rl As RestrictionLimit In Me
            sb.Append(String.Format(",{0}", rl.RestrictionID))
        Next rl

        sb.Append(")")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' The base class reaches items through this property, which goes to the typed indexer.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me(index)
        End Get
    End Property
    ''' <summary>
    ''' Each read wraps the row in a new RestrictionLimit, so two reads of one index return
    ''' different objects over the same row. The index counts within FilteredRows while a filter is
    ''' active.
    ''' </summary>
    Default Public Overloads Property Item(index As Integer) As RestrictionLimit
        Get
            If Not _bFilterActive Then
                Dim rl As New RestrictionLimit(_table(index))
                Return rl
            Else
                Dim rl As New RestrictionLimit(FilteredRows(index))
                Return rl
            End If
        End Get
        Set(value As RestrictionLimit)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' The type test is exact, so a subclass of RestrictionLimit is rejected with "Bad data type".
    ''' </summary>
    Public Overrides Sub Add(value As RestrictionLimit)
        If value.GetType Is GetType(RestrictionLimit) Then
            _table.AddRestrictionLimitsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    ''' <summary>
    ''' Matches by RestrictionLimitID and removes only the first hit. It returns right after
    ''' removing, which keeps the For Each from continuing over the changed Rows collection.
    ''' </summary>
    Public Overrides Function Remove(value As RestrictionLimit) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        For Each drRestrictionLimit As dsRestrictionLimits.RestrictionLimitsRow In _table.Rows
            If drRestrictionLimit.RestrictionLimitID = value.RestrictionLimitID Then
                _table.Rows.Remove(drRestrictionLimit)
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' A value that is not a RestrictionLimit fails the DirectCast with an InvalidCastException.
    ''' </summary>
    Public Overrides Sub Remove(value As Object)
        Me.Remove(DirectCast(value, RestrictionLimit))
    End Sub
    ''' <summary>
    ''' The unlocked enumerator follows the live table or filter on each step. The locked one below
    ''' takes a snapshot of the matching rows when it is created.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of RestrictionLimit)
        Return New RestrictionLimitsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of RestrictionLimit)
        Return New RestrictionLimitsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function


    Public Class RestrictionLimitsEnumerator
        Implements IEnumerator(Of RestrictionLimit)

        ''' <summary>
        ''' Starts at -1 so that the first MoveNext lands on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As RestrictionLimitList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IEnumerator(Of RestrictionLimit).Dispose

        End Sub

        Sub New(table As dsRestrictionLimits.RestrictionLimitsDataTable, ParentList As RestrictionLimitList, filter As String, sort As String, IsLocked As Boolean)
            MyBase.New()
            ' Only the locked mode takes a snapshot, using Select with CurrentRows so deleted rows
            ' are left out. The unlocked mode ignores the filter and sort arguments and reads the
            ' parent list directly.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Locked mode reads the snapshot. Otherwise the parent's filter state at the moment of the
        ''' call decides whether FilteredRows or the whole table is indexed.
        ''' </summary>
        Public ReadOnly Property Current() As RestrictionLimit Implements IEnumerator(Of RestrictionLimit).Current
            Get
                If _IsLocked Then
                    Dim rl As New RestrictionLimit(_rows(_iCurrentRow))
                    Return rl
                Else
                    If _ParentList.IsFilterActive Then
                        Dim rl As New RestrictionLimit(_ParentList.FilteredRows(_iCurrentRow))
                        Return rl
                    Else
                        Dim rl As New RestrictionLimit(_ParentList._table(_iCurrentRow))
                        Return rl
                    End If
                End If
            End Get
        End Property
        ''' <summary>
        ''' Unlocked mode compares against the parent's Count as it stands on each call, so adding
        ''' or removing rows during the loop shifts which rows are visited. Locked mode is bounded
        ''' by the snapshot size.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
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

        ''' <summary>
        ''' Rewinds to before the first row; the locked snapshot is reused as it was taken.
        ''' </summary>
        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class


End Class
