' Keeps restriction assignment rows in a typed dataset table and hands them out wrapped as
' RestrictionAssignment objects. Each DBFind overload adds its conditions to the shared
' Globals.GlobalSettings.Database object and then runs DBSelectQuery, which loads the matching
' rows into _ds. The date-range overload adds its date tests and then calls the four-argument
' overload, which adds the tests for the chosen search type and runs the query. The base class's
' filter state decides what Item, Remove and the live enumerator see. The locked enumerator
' instead works on a snapshot of the table taken when it is created.
Imports clDatabase.dsRestrictionAssignments
Imports clDatabase.SearchParameter

Public Class RestrictionAssignmentList
    Inherits TableCollectionBase(Of RestrictionAssignment)

    ''' <summary>
    ''' The base class is given this same dataset and table in the constructor, so base members such
    ''' as Clear and the filter act on these rows.
    ''' </summary>
    Protected _ds As clDatabase.dsRestrictionAssignments
    Protected _table As clDatabase.dsRestrictionAssignments.RestrictionAssignmentsDataTable

    ''' <summary>
    ''' Every value ending in Active adds the test RemovedOn = 1 Jan 1900 to the query. ByEntityAll
    ''' and the three Sort values do not add that test, so they also return removed assignments.
    ''' </summary>
    Public Enum DBFindEnum
        ByID = 1
        AllActive
        ByRestrictionIDActive
        ByEntityIDActive
        AllExpiredActive
        ByRestrictionIDListActive
        ByRestrictionAndEntityIDActive
        ByEntityIDInListActive
        ByEntityAll
        ByRestrictionResidentIDSort
        ByRestrictionResidentNameSort
        ByRestrictionResidentLocationSort
    End Enum
    Public Enum DBFindDatesEnum
        Assigned = 1
        Removed
        ActiveThrough
    End Enum

    Public Sub New()
        MyBase.New()

        _ds = New clDatabase.dsRestrictionAssignments()
        _table = _ds.RestrictionAssignments

        ' Only the first auto-increment column of the first table is changed. Rows added locally
        ' then get IDs -1, -2, -3 and so on, which keeps them apart from any non-negative IDs
        ' loaded from the database.
        Dim cColumn As DataColumn
        For Each cColumn In _ds.Tables.Item(0).Columns
            If cColumn.AutoIncrement = True Then
                cColumn.AutoIncrementSeed = -1
                cColumn.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The new item is built against this list's dataset but is not in the table until it is passed
    ''' to Add.
    ''' </summary>
    Public Function NewRestrictionAssignment() As RestrictionAssignment
        Return New RestrictionAssignment(_ds)
    End Function

    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Return DBFind(Type, Value, Nothing)
    End Function
    ''' <summary>
    ''' This overload always clears the list before loading. Callers that want to add to the rows
    ''' already loaded must use an overload that takes ClearRecords.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object

        Call DBFind(True, Type, Value, Value2)

    End Function
    ''' <summary>
    ''' The date tests must be added before the four-argument overload runs, because that overload's
    ''' DBSelectQuery uses the parameters already added to the shared Database object. Both ends of
    ''' the range are inclusive. StartDate and EndDate are passed as strings from ToString, so they
    ''' take the current culture's date format.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object, _
                           ByVal StartDate As Date, ByVal EndDate As Date, ByVal DateType As DBFindDatesEnum) As Object

        With Globals.GlobalSettings.Database

            Select Case DateType
                Case DBFindDatesEnum.Assigned
                    Call .AddSelectParameter("DateAssigned", EndDate.ToString, ParamTestEnum.LessThanOrEqual)
                    Call .AddSelectParameter("DateAssigned", StartDate.ToString, ParamTestEnum.GreaterThanOrEqual)
                Case DBFindDatesEnum.Removed
                    Call .AddSelectParameter("RemovedOn", EndDate.ToString, ParamTestEnum.LessThanOrEqual)
                    Call .AddSelectParameter("RemovedOn", StartDate.ToString, ParamTestEnum.GreaterThanOrEqual)
                ' The assignment must start on or before EndDate. The two RemovedOn tests, "on or
                ' after StartDate" and "equals 1 Jan 1900", go into select group 1, and that group
                ' is joined to the other conditions with AND.
                Case DBFindDatesEnum.ActiveThrough
                    Call .AddSelectParameter("DateAssigned", EndDate.ToString, ParamTestEnum.LessThanOrEqual)

                    Call .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                    Call .AddSelectParameter("RemovedOn", StartDate.ToString, ParamTestEnum.GreaterThanOrEqual, , , 1)
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal, , , 1)
            End Select

            DBFind(ClearRecords, type, Value, Value2)

        End With

    End Function
    ''' <summary>
    ''' Clear runs before the query when ClearRecords is True, and the same flag is also passed to
    ''' DBSelectQuery. _iCurrentRow is set back to 0 on every search.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object
        Dim cmd As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.RestrictionAssignments.DataAdapter()

        With Globals.GlobalSettings.Database
            If ClearRecords = True Then
                Call Clear()
            End If

            _iCurrentRow = 0
            Select Case Type
                Case DBFindEnum.ByID
                    Call .DBSelectQuery(ClearRecords, _ds, cmd, "RestrictionAssignmentID", Value)

                Case DBFindEnum.AllActive
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    ' The main test, RestrictionAssignmentID >= 0, only exists to satisfy
                    ' DBSelectQuery's column argument. The real limit is the RemovedOn parameter
                    ' added just before it.
                    Call .DBSelectQuery(ClearRecords, _ds, cmd, "RestrictionAssignmentID", "0", ParamTestEnum.GreaterThanOrEqual)

                Case DBFindEnum.ByRestrictionIDActive
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    Call .DBSelectQuery(ClearRecords, _ds, cmd, "RestrictionID", Value)

                Case DBFindEnum.ByEntityIDActive
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    Call .DBSelectQuery(ClearRecords, _ds, cmd, "EntityID", Value)

                Case DBFindEnum.ByEntityIDInListActive
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    ' Value is passed through unchanged as the list for the InList test on
                    ' EntityID.
                    Call .DBSelectQuery(ClearRecords, _ds, cmd, "EntityID", Value, ParamTestEnum.InList)

                ' This finds assignments that are not yet removed, have IsAutoRemove set, and have
                ' a DateRemove on or before DateToday.
                Case DBFindEnum.AllExpiredActive
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    Call .AddSelectParameter("IsAutoRemove", True, ParamTestEnum.Equal)
                    Call .AddSelectParameter("DateRemove", DateToday, ParamTestEnum.LessThanOrEqual)

                    ' No column argument is given, so every condition comes from the parameters
                    ' added above.
                    Call .DBSelectQuery(ClearRecords, _ds, cmd)

                Case DBFindEnum.ByRestrictionIDListActive
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    Call .DBSelectQuery(ClearRecords, _ds, cmd, "RestrictionID", Value, ParamTestEnum.InList)

                Case DBFindEnum.ByRestrictionAndEntityIDActive
                    ' Both IDs must match. Value is the restriction ID and Value2 is the entity
                    ' ID.
                    Call .AddSelectParameter("RestrictionID", Value, ParamTestEnum.Equal)
                    Call .AddSelectParameter("EntityID", Value2, ParamTestEnum.Equal)
                    Call .AddSelectParameter("RemovedOn", New Date(1900, 1, 1), ParamTestEnum.Equal)
                    Call .DBSelectQuery(ClearRecords, _ds, cmd)

                Case DBFindEnum.ByEntityAll
                    ' There is no RemovedOn test here, so both current and removed assignments for
                    ' the entity are returned.
                    Call .AddSelectParameter("EntityID", Value, ParamTestEnum.Equal)
                    Call .DBSelectQuery(ClearRecords, _ds, cmd)

                Case DBFindEnum.ByRestrictionResidentIDSort
                    ' The join to Entities on EntityID makes the Entities columns used below for
                    ' sorting available. The parameters that pass 0 with NoTest only set ascending
                    ' order and do not filter.
                    Call .AddJoinParameter("RestrictionAssignments.EntityID", "Entities.EntityID")

                    Call .AddSelectParameter("RestrictionID", Value, ParamTestEnum.Equal)
                    Call .AddSelectParameter("SSNPrefix", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("SSN", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)

                    Call .DBSelectQuery(ClearRecords, _ds, cmd)

                Case DBFindEnum.ByRestrictionResidentNameSort
                    Call .AddJoinParameter("RestrictionAssignments.EntityID", "Entities.EntityID")

                    Call .AddSelectParameter("RestrictionID", Value, ParamTestEnum.Equal)
                    Call .AddSelectParameter("LastName", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("FirstName", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)

                    Call .DBSelectQuery(ClearRecords, _ds, cmd)

                Case DBFindEnum.ByRestrictionResidentLocationSort
                    Call .AddJoinParameter("RestrictionAssignments.EntityID", "Entities.EntityID")

                    Call .AddSelectParameter("RestrictionID", Value, ParamTestEnum.Equal)
                    Call .AddSelectParameter("Location1", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("Location2", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("Location3", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("Location4", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("LastName", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    Call .AddSelectParameter("FirstName", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)

                    Call .DBSelectQuery(ClearRecords, _ds, cmd)

            End Select

        End With
    End Function

    ''' <summary>
    ''' The list starts with -1, so it is never empty: an empty collection gives "(-1)", and entity
    ''' IDs 5 and 9 give "(-1,5,9)". For Each uses the live enumerator, so only rows visible under
    ''' an active filter are included. Duplicate IDs are kept.
    ''' </summary>
    Public Function BuildEntityIDList() As String
        Dim sList As String = "(-1"
        Dim ra As RestrictionAssignment

        For Each ra In Me
            sList &= "," & ra.EntityID
        Next

        sList &= ")"

        Return sList
    End Function

    ''' <summary>
    ''' Lets base-class code read items as Object by going through the typed Item property.
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Each get creates a new wrapper around the row. The index counts within FilteredRows while a
    ''' filter is active and within the whole table otherwise. The setter always throws.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As RestrictionAssignment
        Get
            With Me
                If Not ._bFilterActive Then
                    Return New RestrictionAssignment(._table.Item(index))
                Else
                    With .FilteredRows
                        Return New RestrictionAssignment(.Item(index))
                    End With
                End If
            End With
        End Get
        Set(ByVal Value As RestrictionAssignment)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' GetType Is compares the exact type, so an instance of a subclass of RestrictionAssignment is
    ''' rejected as well.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As RestrictionAssignment)
        If value.GetType Is GetType(RestrictionAssignment) Then
            Call _table.AddRestrictionAssignmentsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    ''' <summary>
    ''' A value that is not a RestrictionAssignment makes CType throw InvalidCastException. The
    ''' Boolean result is thrown away.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        Call Remove(CType(value, RestrictionAssignment))
    End Sub
    ''' <summary>
    ''' Rows are matched by RestrictionAssignmentID, not by object identity, so any wrapper for the
    ''' same ID will work. Rows.Remove takes the row out of the table instead of marking it Deleted,
    ''' so a later adapter update has no deletion to send. Returns False when no row has the ID.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As RestrictionAssignment) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each row As clDatabase.dsRestrictionAssignments.RestrictionAssignmentsRow In CType(Me._table, DataTable).Rows
            If row.RestrictionAssignmentID = value.RestrictionAssignmentID Then
                CType(Me._table, DataTable).Rows.Remove(row)
                ' Only the first row with a matching ID is removed. Returning at once is needed
                ' because the row collection has just changed.
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The live enumerator ignores the filter and sort values passed to it and reads the parent's
    ''' current state at each step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of RestrictionAssignment)
        Return New RestrictionAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' The locked enumerator works on a fixed snapshot, so rows added or removed later do not
    ''' affect a loop in progress.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of RestrictionAssignment)
        Return New RestrictionAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Runs in one of two modes. Locked mode walks its own row snapshot, and live mode indexes into
    ''' the parent list on each access.
    ''' </summary>
    Public Class RestrictionAssignmentsEnumerator
        Implements Collections.Generic.IEnumerator(Of RestrictionAssignment)

        ''' <summary>
        ''' Starting at -1 makes the first MoveNext land on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As RestrictionAssignmentList
        ''' <summary>
        ''' This is set only in locked mode and stays Nothing in live mode.
        ''' </summary>
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub


        ''' <summary>
        ''' Select with CurrentRows leaves out rows in the Deleted state, and it applies the filter
        ''' and sort at this moment.
        ''' </summary>
        Public Sub New(ByVal table As RestrictionAssignmentsDataTable, ByVal ParentList As RestrictionAssignmentList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked = True Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public ReadOnly Property Current() As RestrictionAssignment Implements System.Collections.Generic.IEnumerator(Of RestrictionAssignment).Current
            Get
                ' A new wrapper is created on every read of Current.
                If _IsLocked = True Then
                    Return New RestrictionAssignment(_rows(_iCurrentRow))
                Else
                    With _ParentList
                        ' The filter check is made on each read, so switching the parent's filter
                        ' during a loop changes which rows the index points to.
                        If .IsFilterActive = True Then
                            Return New RestrictionAssignment(.FilteredRows(_iCurrentRow))
                        Else
                            Return New RestrictionAssignment(._table(_iCurrentRow))
                        End If
                    End With
                End If
            End Get
        End Property

        ''' <summary>
        ''' With three rows, MoveNext returns True for indexes 0, 1 and 2 and False at 3. In live
        ''' mode the limit is the parent's Count, read again at each step.
        ''' </summary>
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

        ''' <summary>
        ''' Going back to -1 lets the next MoveNext start from the first row again. In locked mode
        ''' the snapshot is not rebuilt.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

End Class
