' Wraps one row of the typed dsResidentWorkerJob table as a job object, and provides a list type
' that loads, holds, searches and enumerates such rows. A ResidentWorkerJob either binds to an
' existing row or creates a new row with default values and adds it to a dataset; saving goes
' through the base class with the job table adapter. ResidentWorkerJobList owns one dataset and
' table. It builds select parameters on the shared Database object and then runs DBSelectQuery to
' fill them. It hands out a new wrapper over a row on each index or enumeration step. Wrappers
' share the underlying row, so an edit made through any wrapper shows in the list's table.
Option Explicit On
Imports libLockdown.LockdownExceptions
Imports log4net
Imports clDatabase


Public Class ResidentWorkerJob
    Inherits TableBase
    ''' <summary>
    ''' Every property reads and writes this typed row. It is also stored in _Baserow so that
    ''' base-class operations act on the same row.
    ''' </summary>
    Protected _row As dsResidentWorkerJob.ResidentWorkerJobRow

    Public Overrides Function ToString() As String
        Return Name
    End Function
    ''' <summary>
    ''' Creates its own dataset, which holds only this new row.
    ''' </summary>
    Public Sub New()
        Dim ds = New dsResidentWorkerJob
        NewData(ds)
    End Sub

    ''' <summary>
    ''' Binds to the given row without creating a new one, so property changes go straight into the
    ''' caller's table.
    ''' </summary>
    Public Sub New(ByRef row As dsResidentWorkerJob.ResidentWorkerJobRow)
        _row = row
        _Baserow = _row
    End Sub
    Public Sub New(ByRef ds As dsResidentWorkerJob)
        NewData(ds)
    End Sub
    ''' <summary>
    ''' The row is added to the table at once with every column defaulted. Because of that, it is
    ''' already part of the dataset before any property is set. A FacilityID of 0 is the value the
    ''' facility searches in ResidentWorkerJobList.DBFind match alongside any given facility.
    ''' </summary>
    Private Sub NewData(ByRef ds As dsResidentWorkerJob)
        _row = ds.ResidentWorkerJob.NewResidentWorkerJobRow
        _Baserow = _row
        _row.Name = ""
        _row.IsActive = True
        _row.DefaultDays = 0
        _row.RentPercent = 0
        _row.FacilityID = 0
        _row.PreloadDays = True
        ds.ResidentWorkerJob.AddResidentWorkerJobRow(_row)
    End Sub

    Public Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal Value As String)
            ' Unlike the other setters, Name passes through the base class's TruncateStringForDB,
            ' which is given the row and the column name.
            _row.Name = TruncateStringForDB(_row, "Name", Value, False)
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps to the JobID column. Only the setter rejects negatives, and zero is accepted. Rows
    ''' created inside a ResidentWorkerJobList get negative JobIDs from the column seed, and the
    ''' getter returns those unchanged.
    ''' </summary>
    Public Property ResidentWorkerJobID() As Integer
        Get
            Return _row.JobID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.JobID = Value
            Else
                Throw New ArgumentException("ResidentWorkerJobID cannot be negative.")
            End If
        End Set
    End Property

    Public Property DefaultDays() As Integer
        Get
            Return _row.DefaultDays
        End Get
        Set(ByVal value As Integer)
            _row.DefaultDays = value
        End Set
    End Property
    Public Property RentPercent() As Decimal
        Get
            ' The stored column value is wrapped in a new Decimal before it is returned.
            Dim value As New Decimal(_row.RentPercent)
            Return value
        End Get
        Set(ByVal Value As Decimal)
            _row.RentPercent = Value
        End Set
    End Property
    Public Property FacilityID() As Integer
        Get
            Return _row.FacilityID
        End Get
        Set(ByVal value As Integer)
            _row.FacilityID = value
        End Set
    End Property
    Public Property PreloadDays() As Boolean
        Get
            Return _row.PreloadDays
        End Get
        Set(ByVal value As Boolean)
            _row.PreloadDays = value
        End Set
    End Property


    ''' <summary>
    ''' Runs a fresh database query for the active pay grades of this job's ID and returns them as a
    ''' new list.
    ''' </summary>
    Public Function GetPayGrades() As JobPayGradesList
        Dim PayGrades As New JobPayGradesList
        PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, ResidentWorkerJobID)
        Return PayGrades
    End Function
    ''' <summary>
    ''' Filters the supplied list to this job's ID and returns the highest GradeLevel, starting from
    ''' 0. For example, levels 1, 3 and 2 give 3. An empty match, or levels that are all 0 or below,
    ''' give 0. The filter stays active on the passed list after the call returns.
    ''' </summary>
    Public Function GetMaxPayGradeLevel(ByVal PayGrades As JobPayGradesList) As Integer
        Dim Paygrade As JobPayGrade
        Dim MaxGradeLevel As Integer = 0
        PayGrades.ActivateFilter("JobID = " & ResidentWorkerJobID, "", DataViewRowState.CurrentRows)
        For Each Paygrade In PayGrades
            If MaxGradeLevel < Paygrade.GradeLevel Then
                MaxGradeLevel = Paygrade.GradeLevel
            End If
        Next
        Return MaxGradeLevel
    End Function
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Hands the rows to the base class's DBSaveHandler together with the job table adapter
        ' from the global database settings.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.ResidentWorkerJob.DataAdapter, rows)
    End Sub
End Class

Public Class ResidentWorkerJobList
    Inherits TableCollectionBase(Of ResidentWorkerJob)
    Protected _ds As clDatabase.dsResidentWorkerJob
    Protected _table As clDatabase.dsResidentWorkerJob.ResidentWorkerJobDataTable
    Public Sub New()
        MyBase.New()
        _ds = New dsResidentWorkerJob
        _table = _ds.ResidentWorkerJob
        Dim col As DataColumn
        ' Only the first auto-increment column of the first table is changed. It is set to count
        ' down from -1, so new in-memory rows get -1, -2 and so on. These values fall outside the
        ' JobID greater-than-0 test used by the All searches.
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
    Public Function NewResidentWorkerJob() As ResidentWorkerJob
        ' The new job's row is added to this list's dataset, so it appears in the table and in
        ' enumeration at once.
        Return New ResidentWorkerJob(_ds)
    End Function
    ''' <summary>
    ''' Resets the row cursor and adds select parameters on the shared Database object according to
    ''' Type. It then fills _ds through the job adapter, with ClearRecords passed through. Value is
    ''' used only by the ByName, ByJobID, facility and list cases.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value1 As Object) As Object

        Dim objDB As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.ResidentWorkerJob.DataAdapter

        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.All
                ' All matches every row whose JobID is greater than 0.
                objDB.AddSelectParameter("JobID", 0, clDatabase.SearchParameter.ParamTestEnum.GREATERTHAN, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
            Case DBFindEnum.AllActive
                objDB.AddSelectParameter("JobID", 0, clDatabase.SearchParameter.ParamTestEnum.GREATERTHAN, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
                objDB.AddSelectParameter("ISActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
            Case DBFindEnum.ByName
                objDB.AddSelectParameter("Name", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
            Case DBFindEnum.ByJobID
                objDB.AddSelectParameter("JobID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
            Case DBFindEnum.AllByFacility
                ' Opens group 1 under group 0 with OR. The two FacilityID tests, whose last
                ' argument is 1, therefore match either facility. For example, a Value of 5
                ' returns jobs with FacilityID 5 plus those with FacilityID 0.
                objDB.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                objDB.AddSelectParameter("FacilityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 1)
                objDB.AddSelectParameter("FacilityID", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 1)
            Case DBFindEnum.AllActiveByFacility
                ' The active test is placed in group 0, outside the OR group that holds the two
                ' facility tests.
                objDB.AddSelectParameter("IsActive", "1", clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
                objDB.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                objDB.AddSelectParameter("FacilityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 1)
                objDB.AddSelectParameter("FacilityID", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 1)
            Case DBFindEnum.ByJobIDList
                objDB.AddSelectParameter("JobID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.NONE, False, 0)
        End Select
        objDB.DBSelectQuery(ClearRecords, _ds, da)
    End Function

    Public Function Find(ByVal JobID As Integer) As ResidentWorkerJob
        Dim rows() As dsResidentWorkerJob.ResidentWorkerJobRow
        ' Searches only rows already loaded in _table, not the database. GetUpperBound(0) is the
        ' row count minus one, so no match gives -1 (Nothing), one match gives 0 (a wrapper), and
        ' more than one match throws.
        rows = CType(_table.Select("JobID = " & JobID.ToString), dsResidentWorkerJob.ResidentWorkerJobRow())
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple EntitySets found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New ResidentWorkerJob(rows(0))
        End If
    End Function

    Public Function Find(ByVal ItemNumber As String) As ResidentWorkerJob
        Dim rows() As dsResidentWorkerJob.ResidentWorkerJobRow
        ' Single quotes are doubled so the value stays one literal inside the DataTable filter.
        ' For example, O'Neil becomes 'O''Neil'.
        rows = CType(_table.Select("ItemNumber = '" & ItemNumber.Replace("'", "''") & "'"), dsResidentWorkerJob.ResidentWorkerJobRow())
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple Items found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New ResidentWorkerJob(rows(0))
        End If
    End Function
    ''' <summary>
    ''' Starts with -1 so an empty list still yields "(-1)" rather than "()". For example, jobs 4
    ''' and 7 give "(-1,4,7)". It walks the list through its own enumerator, so an active filter
    ''' limits which IDs are included.
    ''' </summary>
    Public Function BuildJobIDListString() As String
        Dim ResidentWorkerJob As ResidentWorkerJob
        Dim Value As String = "(-1"

        For Each ResidentWorkerJob In Me
            Value = Value & "," & ResidentWorkerJob.ResidentWorkerJobID
        Next

        Value = Value & ")"
        Return Value

    End Function

    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new wrapper over the row at that position. The position counts into the
    ''' table when no filter is active, and into FilteredRows when one is active.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As ResidentWorkerJob
        Get
            Dim row As dsResidentWorkerJob.ResidentWorkerJobRow
            If _bFilterActive = False Then
                row = _table.Item(index)
                Return New ResidentWorkerJob(row)
            Else
                With FilteredRows
                    row = CType(.Item(index), dsResidentWorkerJob.ResidentWorkerJobRow)
                    Item = New ResidentWorkerJob(row)
                    .Item(index) = row
                End With
            End If
        End Get
        Set(ByVal Value As ResidentWorkerJob)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overloads Overrides Sub Add(ByVal value As ResidentWorkerJob)
        ' The exact type is compared, so subclasses of ResidentWorkerJob are rejected. A job from
        ' NewResidentWorkerJob is already in this table, and ADO.NET refuses to add a row that
        ' already belongs to a table.
        If value.GetType Is GetType(ResidentWorkerJob) Then
            _table.AddResidentWorkerJobRow(CType(value.DataRow, dsResidentWorkerJob.ResidentWorkerJobRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' Forwards to the typed overload; a value that is not a ResidentWorkerJob fails the cast.
        Remove(CType(value, ResidentWorkerJob))
    End Sub
    ''' <summary>
    ''' Removes the first table row whose JobID matches and returns False if none does. Rows.Remove
    ''' detaches the row rather than marking it deleted, so a later save sends no delete for it.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As ResidentWorkerJob) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim row As dsResidentWorkerJob.ResidentWorkerJobRow
        Dim Result As Boolean
        For Each row In _table.Rows
            If row.JobID = value.ResidentWorkerJobID Then
                _table.Rows.Remove(row)
                Result = True
                Exit For
            End If
        Next
        Return Result
    End Function
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ResidentWorkerJob)
        ' Unlocked enumerator that reads the list live on every step.
        Return New ResidentWorkerJobEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ResidentWorkerJob)
        ' Locked enumerator that snapshots the rows matching the current filter and sort when it
        ' is created. Table changes during iteration then do not shift its positions.
        Return New ResidentWorkerJobEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class ResidentWorkerJobEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ResidentWorkerJob)

        Public Sub Dispose() Implements IEnumerator(Of ResidentWorkerJob).Dispose
        End Sub

        ''' <summary>
        ''' Starts before the first row, so MoveNext must be called before Current is read.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ResidentWorkerJobList

        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As dsResidentWorkerJob.ResidentWorkerJobDataTable, ByVal ParentList As ResidentWorkerJobList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' Only locked enumerators use the table, filter and sort arguments; unlocked ones read
            ' through ParentList instead.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As ResidentWorkerJob Implements System.Collections.Generic.IEnumerator(Of ResidentWorkerJob).Current
            Get
                Dim row As dsResidentWorkerJob.ResidentWorkerJobRow
                ' A locked enumerator reads from its snapshot. Otherwise it reads by position from
                ' the parent's FilteredRows when a filter is active, or from the table when none
                ' is.
                If _IsLocked Then
                    With _rows
                        row = CType(.Item(_iCurrentRow), dsResidentWorkerJob.ResidentWorkerJobRow)
                        Current = New ResidentWorkerJob(row)
                        .Item(_iCurrentRow) = row
                    End With
                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            row = CType(.Item(_iCurrentRow), dsResidentWorkerJob.ResidentWorkerJobRow)
                            Current = New ResidentWorkerJob(row)
                            .Item(_iCurrentRow) = row
                        End With
                    Else
                        row = _ParentList._table.Item(_iCurrentRow)
                        Current = New ResidentWorkerJob(row)
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The unlocked bound is the parent's Count, checked again on every step. Rows
                ' added or removed mid-iteration therefore change where the enumeration stops.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
 
    ''' <summary>
    ''' Selects which parameter set DBFind adds; the values are numbered from 1.
    ''' </summary>
    Public Enum DBFindEnum
        All = 1
        ByName = 2
        ByJobID = 3
        AllActive = 4
        AllByFacility = 5
        AllActiveByFacility = 6
        ByJobIDList = 7
    End Enum


End Class
