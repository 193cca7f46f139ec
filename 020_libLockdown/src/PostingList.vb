' Holds a collection of Posting objects backed by a dsPostings data set. DBFind and DBFind2 load
' rows into that table: they queue criteria on the shared GlobalSettings.Database object with
' AddSelectParameter, then run one DBSelectQuery call. Find looks only at rows already loaded.
' Item, Current and BuildList wrap rows in a new Posting on every access, reading the raw table,
' or the base class's FilteredRows when a filter is active. Remove refuses to run while a filter
' is on, and the enumerators come in a live form and a locked snapshot form.
Imports clDatabase
Public Class PostingList
    Inherits TableCollectionBase(Of Posting)
    Protected _ds As clDatabase.dsPostings
    Protected _table As clDatabase.dsPostings.PostingsDataTable

    Public Enum FindEnum
        ByID = 1
    End Enum
    Public Enum DBFindEnum
        ByID = 1
        All = 2
        MostRecentByFacilityID = 3
        AllIncompleteByFacilityID = 4
        ByGuid = 5
        MostRecentCollectByFacilityID = 6
        MostRecentByFacilityIdAndType = 7
        ByGUIDAndType = 8
        AllIncompleteByFacilityIDAndType = 9
        CollectStartedBetween = 1000
        CollectByGUIDListStartedBetween = 1001
    End Enum

    Public Enum ListTypeEnum
        PostingID = 0
    End Enum

    Public Sub New()
        _ds = New clDatabase.dsPostings
        _table = _ds.Postings
        ' Only the first auto-increment column of the first table is changed, because of Exit For.
        ' Rows created in memory then get keys -1, -2, -3 and so on, counting down from the seed.
        For Each column As DataColumn In _ds.Tables(0).Columns
            If column.AutoIncrement = True Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base class gets the same data set and table, so its shared collection logic, such as
        ' Clear, Count and filtering, works on these rows.
        _Baseds = CType(_ds, DataSet)
        Basetable = _table
    End Sub

    Public Function NewPosting() As Posting
        Dim ChildItem As Posting
        ChildItem = New Posting(_ds)
        Return ChildItem
    End Function


    ''' <summary>
    ''' Value2 is passed as Nothing, so ByGUIDAndType, MostRecentByFacilityIdAndType and
    ''' AllIncompleteByFacilityIDAndType would queue a Type criterion of Nothing through this
    ''' overload.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object) As Object
        Return DBFind(ClearRecords, Type, Value, Nothing)
    End Function

    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object, Value2 As Object) As Object
        Dim QueryObj As clDatabase.Database = GlobalSettings.Database
        Dim cmd As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Postings.DataAdapter

        ' When ClearRecords is set, rows already loaded are dropped and the base row cursor goes
        ' back to 0 before the query runs. The same flag is also handed on to DBSelectQuery.
        If ClearRecords Then
            Clear()
            _iCurrentRow = 0
        End If

        ' There is no Case Else, so a Type with no matching case, such as CollectStartedBetween,
        ' neither queues criteria nor runs a query here.
        Select Case Type
            Case DBFindEnum.ByID
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, "PostingID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                ' PostingID > 0 serves as the catch-all criterion for loading every posting.
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, "PostingID", 0, SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.MostRecentByFacilityID
                QueryObj.AddSelectParameter("FacilityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' NoTest adds PostingID only as a sort key, in descending order, so the highest
                ' PostingID for the facility comes first.
                QueryObj.AddSelectParameter("PostingID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending, False, 0)
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, 1)
            Case DBFindEnum.MostRecentCollectByFacilityID
                QueryObj.AddSelectParameter("FacilityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("PostingID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending, False, 0)
                ' The literal 0 is cast to Byte so that the parameter matches the Type column's
                ' type.
                QueryObj.AddSelectParameter("Type", CType(0, Byte), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, 1)
            Case DBFindEnum.AllIncompleteByFacilityID
                QueryObj.AddSelectParameter("FacilityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' Incomplete means Status <> 255. The FacilityID criterion queued just above is
                ' combined with this test in the same DBSelectQuery call.
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, "Status", CType(255, Byte), SearchParameter.ParamTestEnum.NotEqual)
            Case DBFindEnum.ByGuid
                QueryObj.AddSelectParameter("GuidRef", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd)
            Case DBFindEnum.MostRecentByFacilityIdAndType
                QueryObj.AddSelectParameter("FacilityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("PostingID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending, False, 0)
                ' Value2 supplies the type that Value's facility is filtered by.
                QueryObj.AddSelectParameter("Type", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, 1)
            Case DBFindEnum.ByGUIDAndType
                QueryObj.AddSelectParameter("GuidRef", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Type", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd)
            Case DBFindEnum.AllIncompleteByFacilityIDAndType
                QueryObj.AddSelectParameter("FacilityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Type", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.DBSelectQuery(ClearRecords, _ds, cmd, "Status", CType(255, Byte), SearchParameter.ParamTestEnum.NotEqual)
        End Select

    End Function
    ''' <summary>
    ''' Column names here are qualified as Postings.X. Both date bounds are inclusive and are passed
    ''' as text through DateTime.ToString. Unlike DBFind, DBSelectQuery runs after the Select for
    ''' any Type, so an unlisted Type runs with whatever parameters are already queued.
    ''' </summary>
    Public Function DBFind2(ClearRecords As Boolean, Type As DBFindEnum, Value As Object, StartDate As DateTime, EndDate As DateTime) As Object
        Dim QueryObj As clDatabase.Database = GlobalSettings.Database
        Dim cmd As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Postings.DataAdapter

        If ClearRecords Then
            Clear()
            _iCurrentRow = 0
        End If
        Select Case Type
            Case DBFindEnum.CollectStartedBetween
                QueryObj.AddSelectParameter("Postings.Type", Posting.Types.Collect, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Postings.DateStarted", StartDate.ToString, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Postings.DateStarted", EndDate.ToString, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.CollectByGUIDListStartedBetween
                ' Value must be a list of GUID references, because it is tested with InList rather
                ' than Equal.
                QueryObj.AddSelectParameter("Postings.GuidRef", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Postings.Type", Posting.Types.Collect, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Postings.DateStarted", StartDate.ToString, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
                QueryObj.AddSelectParameter("Postings.DateStarted", EndDate.ToString, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
        End Select
        QueryObj.DBSelectQuery(ClearRecords, _ds, cmd)
    End Function
    ''' <summary>
    ''' Searches only rows already in this table, through DataTable.Select, with Value concatenated
    ''' into the filter text. Results has upper bound -1 when nothing matches, which returns
    ''' Nothing, and 0 for exactly one match, which is wrapped. Any upper bound above 0 means
    ''' duplicates and throws.
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object) As Posting
        Dim Results() As clDatabase.dsPostings.PostingsRow
        Select Case Type
            Case FindEnum.ByID
                Results = CType(_table.Select("PostingID = " & Value), clDatabase.dsPostings.PostingsRow())
        End Select
        If Results.GetUpperBound(0) > 0 Then Throw New System.Exception("Multiple Postings found with the same identifier.")

        If Results.GetUpperBound(0) < 0 Then Return Nothing

        Return New Posting(Results(0))

    End Function



    ''' <summary>
    ''' Builds a parenthesised ID list that always starts with -1, so an empty collection gives
    ''' "(-1)" rather than "()". Postings with IDs 5 and 9 give "(-1,5,9)". The loop uses
    ''' GetEnumerator, so the active filter and sort apply.
    ''' </summary>
    Public Function BuildList(ListType As ListTypeEnum) As String
        Dim s As New System.Text.StringBuilder
        s.Append("(-1")
        For Each Child As Posting In Me
            s.Append(",")
            Select Case ListType
                Case ListTypeEnum.PostingID
                    s.Append(Child.PostingID)
            End Select
        Next
        s.Append(")")
        Return s.ToString()
    End Function

    ''' <summary>
    ''' Lets the base class reach items as Object without knowing the Posting type.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index refers to the filtered view when a filter is active, and to the raw table
    ''' otherwise. Each Get returns a new wrapper over the same row.
    ''' </summary>
    Default Public Shadows Property Item(index As Integer) As Posting
        Get
            If _bFilterActive = False Then
                'There are no cached views of this table so just read the row value based on the index
                Return New Posting(_table(index))
            Else
                'There is a cached view of this table because of sort or filter
                'so the index is in reference to the view rather than the raw data 
                Return New Posting(FilteredRows(index))
            End If
        End Get
        Set(Value As Posting)
            ' Assigning through the indexer is never supported.
            Throw New System.Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(value As Posting)

        ' The check uses GetType Is, so only an exact Posting passes, and any subclass is
        ' rejected.
        If value.GetType Is GetType(Posting) Then
            _table.AddPostingsRow(value.DataRow)
        Else
            Throw New System.Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(value As Object)
        Remove(CType(value, Posting))
    End Sub
    Public Overrides Function Remove(value As Posting) As Boolean
        ' Raw table rows are scanned, which would not line up with a filtered view, so removal is
        ' refused while a filter is active.
        If _bFilterActive = True Then Throw New Exception("Remove attempted with filter active")
        Dim drRow As clDatabase.dsPostings.PostingsRow = Nothing
        Dim bFound As Boolean = False
        ' Linear search by PostingID. When nothing matches, bFound stays False and drRow is not
        ' used.
        For Each drRow In _table.Rows
            If drRow.PostingID = value.PostingID Then
                bFound = True
                Exit For
            End If
        Next
        ' DataRowCollection.Remove takes the row out of the table entirely rather than marking it
        ' Deleted, so no delete is recorded for a later save.
        If bFound Then _table.Rows.Remove(drRow)
        Return bFound
    End Function

    ''' <summary>
    ''' The unlocked enumerator reads the live list by index at each step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Posting)
        Return New PostingEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' The locked enumerator snapshots the matching rows when it is created, so later table changes
    ''' do not affect it.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As Generic.IEnumerator(Of Posting)
        Return New PostingEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' View lets the caller pick the row state to snapshot, such as Added, Deleted or
    ''' ModifiedCurrent rows.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As System.Data.DataViewRowState) As System.Collections.IEnumerator
        Return New PostingEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function
    Public Class PostingEnumerator
        Implements IEnumerator(Of Posting)
        ''' <summary>
        ''' Starts at -1 so that the first MoveNext lands on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PostingList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsPostings.PostingsDataTable, ByVal ParentList As PostingList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            ' Only locked mode takes a snapshot with the filter, sort and row state. In unlocked
            ' mode _rows stays Nothing, and the filter, sort and View arguments are ignored.
            If IsLocked Then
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
        Public ReadOnly Property Current() As Posting Implements System.Collections.Generic.IEnumerator(Of Posting).Current
            Get
                Dim drFiltered As clDatabase.dsPostings.PostingsRow

                ' Locked mode reads the snapshot. Unlocked mode asks the parent whether a filter
                ' is active at the time of each read and indexes either FilteredRows or the raw
                ' table.
                If _IsLocked = True Then
                    drFiltered = CType(_rows(_iCurrentRow), clDatabase.dsPostings.PostingsRow)
                    Return New Posting(drFiltered)
                Else
                    If _ParentList.IsFilterActive Then
                        drFiltered = CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsPostings.PostingsRow)
                        Return New Posting(drFiltered)
                    Else
                        Return New Posting(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else

                ' The parent's Count is read on every step, so rows added or removed during an
                ' unlocked enumeration change how many items are visited.
                If _iCurrentRow > (_ParentList.Count - 1) Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Rewinds to before the first item. The locked snapshot is kept, not taken again.
            _iCurrentRow = -1
        End Sub
    End Class
End Class
