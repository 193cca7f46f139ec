' Wraps rows of the typed dsJobPaygrades dataset as JobPayGrade objects and gathers them in
' JobPayGradesList. The list loads rows from the database and builds a fresh wrapper each time an
' entry is read. Each JobPayGrade reads and writes straight through to its row and caches nothing,
' so a wrapper and the list's table always show the same data. JobPayGradesList.DBFind fills the
' list's dataset, and Find and Item then select rows from its table. The nested enumerator walks
' the live table, the base class's filtered rows, or a snapshot taken when a locked enumerator is
' asked for. Saving and validation are overrides of TableBase hooks.
Imports clDatabase
Imports System.Data.SqlClient

Public Class JobPayGrade
    Inherits TableBase


    ''' <summary>
    ''' The typed row that every property reads and writes; it is also stored in the base class's
    ''' _Baserow so shared TableBase code works on the same row.
    ''' </summary>
    Protected _row As dsJobPaygrades.JobPaygradesRow


#Region "New record contructors"
    ''' <summary>
    ''' returns a new job pay grade
    ''' </summary>
    Public Sub New()
        ' Creates a standalone dataset just to host the new row; JobPayGradesList.NewJobPayGrades
        ' is the way to get a new row inside a list's table.
        Dim ds As New dsJobPaygrades

        NewData(ds)
    End Sub
#End Region
#Region "Get Reasonable Object From Typed Values"
    ''' <summary>
    ''' Creates a new instance of the class using a datarow
    ''' </summary>
    ''' <param name="row">The datarow to use</param>
    Public Sub New(ByRef row As dsJobPaygrades.JobPaygradesRow)
        ' Wraps an existing row without setting defaults or adding it anywhere; edits through the
        ' properties change that row in place, so several wrappers of one row see each other's
        ' changes.
        _row = row
        _Baserow = _row
    End Sub
    Public Sub New(ByRef ds As dsJobPaygrades)

        NewData(ds)
    End Sub
#End Region

    ''' <summary>
    ''' Creates a new row and adds it to the DataTable
    ''' </summary>
    ''' <param name="ds">DataSet</param>
    Private Sub NewData(ByRef ds As dsJobPaygrades)
        ' The defaults let a fresh grade pass Validate, because IsAutoPromote is True but
        ' MaxAssignments is 0; PayGradeID is not set here and is left to the table.
        _row = ds.JobPaygrades.NewJobPaygradesRow

        _Baserow = _row

        _row.JobID = 0
        _row.Name = ""
        _row.IsAutoPromote = True
        _row.DaysUntilPromotion = 0
        _row.GradeLevel = 0
        _row.PayRate = 0
        _row.IsActive = True
        _row.PayRateMonthly = 0

        _row.PayType = 0
        _row.PayRateHourly = 0
        _row.PayRateOvertimeHourly = 0
        _row.PayRateBonusHourly = 0
        _row.MaxAssignments = 0
        ' The row is appended only after every column is filled, so it never sits in the table
        ' half-initialized.
        ds.JobPaygrades.AddJobPaygradesRow(_row)

    End Sub

    ''' <summary>
    ''' The stored PayType is the underlying integer, 0 to 5 in declaration order, so the 0 that
    ''' NewData writes means DaysAssigned.
    ''' </summary>
    Public Enum PayTypes
        DaysAssigned
        DaysWorked
        MonthsAssigned
        HoursWorked
        MonthsOverrideable
        BonusOnly
    End Enum

    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal Value As String)
            _row.Name = TruncateStringForDB(_row, "Name", Value, False)
        End Set
    End Property
    Public Property IsAutoPromote() As Boolean
        Get
            Return _row.IsAutoPromote
        End Get
        Set(ByVal Value As Boolean)
            _row.IsAutoPromote = Value
        End Set
    End Property
    Public Property JobID() As Integer
        Get
            Return _row.JobID
        End Get
        Set(ByVal Value As Integer)
            ' Zero, the NewData default, is allowed; only a negative value throws, and the row
            ' keeps its old value when it does.
            If Value >= 0 Then
                _row.JobID = Value
            Else
                Throw New ArgumentException("JobPayGradesID cannot be negative.")
            End If
        End Set
    End Property
    Public Property DaysUntilPromotion() As Integer
        Get
            Return _row.DaysUntilPromotion
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the pay rates, DaysUntilPromotion, GradeLevel, PayRateBonusHourly and
            ' MaxAssignments accept negative values without a check.
            _row.DaysUntilPromotion = Value
        End Set
    End Property
    Public Property GradeLevel() As Integer
        Get
            Return _row.GradeLevel
        End Get
        Set(ByVal Value As Integer)
            _row.GradeLevel = Value
        End Set
    End Property
    ''' <summary>
    ''' PayRateDaily is the property name for the row's PayRate column.
    ''' </summary>
    Public Property PayRateDaily() As Integer
        Get
            Return _row.PayRate
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.PayRate = Value
            Else
                Throw New ArgumentException("Pay Rate cannot be negative.")
            End If
        End Set
    End Property
    Public Property PayRateMonthly() As Integer
        Get
            Return _row.PayRateMonthly
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.PayRateMonthly = Value
            Else
                Throw New ArgumentException("Monthly pay rate cannot be negative.")
            End If
        End Set
    End Property
    Public Property PayRateHourly() As Integer
        Get
            Return _row.PayRateHourly
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.PayRateHourly = Value
            Else
                Throw New ArgumentException("Hourly pay rate cannot be negative.")
            End If
        End Set
    End Property
    Public Property PayRateOvertimeHourly() As Integer
        Get
            Return _row.PayRateOvertimeHourly
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.PayRateOvertimeHourly = Value
            Else
                Throw New ArgumentException("Overtime Hourly pay rate cannot be negative.")
            End If
        End Set
    End Property
    Public Property PayRateBonusHourly() As Integer
        Get
            Return _row.PayRateBonusHourly
        End Get
        Set(ByVal Value As Integer)
            _row.PayRateBonusHourly = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter; the value is whatever the row holds, either as loaded or as generated by
    ''' its table.
    ''' </summary>
    Public ReadOnly Property PayGradeID() As Integer
        Get
            Return _row.PayGradeID
        End Get
    End Property
    Public Property PayType() As PayTypes
        Get
            ' Converting the stored integer back yields an unnamed PayTypes value rather than an
            ' error if the number falls outside 0 to 5.
            Return _row.PayType
        End Get
        Set(ByVal Value As PayTypes)
            _row.PayType = Value
        End Set
    End Property
    Public Property MaxAssignments() As Integer
        Get
            Return _row.MaxAssignments
        End Get
        Set(ByVal Value As Integer)
            _row.MaxAssignments = Value
        End Set
    End Property
#Region "DBSave and Validate methods"
    ''' <summary>
    ''' Updates the database to match the current state of the row
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' Hands the changed rows and the shared JobPayGrades adapter to the base class's
        ' DBSaveHandler.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.JobPayGrades.DataAdapter, rows)
    End Sub
    Protected Overrides Sub Validate()

        ' IsAutoPromote True with MaxAssignments 3 throws, while True with 0, or False with any
        ' value, passes.
        If _row.IsAutoPromote AndAlso _row.MaxAssignments > 0 Then
            Throw New ArgumentException("Auto-Promotion with maximum assignments is currently unsupported.  Please remove the auto promotion or the maximum number of assignments.")
        End If

    End Sub

#End Region

End Class
''' <summary>
''' Holds one private dsJobPaygrades dataset; JobPayGrade entries are built per access rather than
''' stored.
''' </summary>
Public Class JobPayGradesList

    Inherits TableCollectionBase(Of JobPayGrade)
    Protected _ds As dsJobPaygrades
    Protected _table As dsJobPaygrades.JobPaygradesDataTable
#Region "Contructors"
    ''' <summary>
    ''' Creates a new instance of the class
    ''' </summary>
    Public Sub New()
        ' create a brand new data table

        _ds = New dsJobPaygrades
        _table = _ds.JobPaygrades

        Dim col As DataColumn
        ' Only the first auto-increment column of the dataset's first table is changed. A seed and
        ' step of -1 give rows added in memory the ids -1, -2, -3 and so on, which stay apart from
        ' zero and positive ids.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' _Baseds and Basetable let the TableCollectionBase code work on this same dataset and
        ' table.
        _Baseds = _ds
        Basetable = _table

    End Sub
#End Region
    Public Function NewJobPayGrades() As JobPayGrade
        ' New(ds) adds the grade's row to this list's own table, so it is counted and enumerated
        ' with the rest.
        Return New JobPayGrade(_ds)
    End Function

    Public Enum DBFindEnum
        All
        AllActive
        JobIDActive
        PayGradeId
        JobNamePayGradeName
        PayGradeIDList
        JobIDListActive
    End Enum
    ''' <summary>
    ''' Each case adds conditions or sort orders to the shared Database object, then DBSelectQuery
    ''' loads the matching rows into _ds, and ClearRecords is passed straight through. Value is used
    ''' only by JobIDActive, JobIDListActive, PayGradeId and PayGradeIDList.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object

        ' The following must be same for all
        Dim db As Database = GlobalSettings.Database
        Dim DBA As IDbDataAdapter = GlobalSettings.Database.TableAdapters.JobPayGrades.DataAdapter

        ' _iCurrentRow is the base class's position counter and goes back to 0 before the new rows
        ' arrive.
        _iCurrentRow = 0    ' reset 

        Select Case Type
            Case DBFindEnum.All
                ' PayGradeID <> 0 is the only condition, so All returns every grade except one
                ' with id 0, whether active or not.
                db.AddSelectParameter("PayGradeID", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.AllActive
                db.AddSelectParameter("PayGradeID", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.JobIDActive
                db.AddSelectParameter("JobID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.JobIDListActive
                ' InList hands Value to the query as a list, so grades of several jobs come back
                ' at once, still limited to active rows.
                db.AddSelectParameter("JobID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.PayGradeId
                db.AddSelectParameter("PayGradeID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
            ' Joins to ResidentWorkerJob and keeps active grades of active jobs only. The two
            ' parameters with ParamTestEnum.NoTest add no condition; they sort by job name, then
            ' grade name.
            Case DBFindEnum.JobNamePayGradeName
                db.AddJoinParameter("JobPayGrades.JobID", "ResidentWorkerJob.JobID")
                db.AddSelectParameter("JobPayGrades.PayGradeID", 0, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobPayGrades.IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ResidentWorkerJob.IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ResidentWorkerJob.Name", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("JobPayGrades.Name", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            Case DBFindEnum.PayGradeIDList
                ' Matches any id in Value and returns the rows in ascending PayGradeID order.
                db.AddSelectParameter("PayGradeID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, DBA)
    End Function

    ''' <summary>
    ''' Return a reasoable JobPayGrades with a give ItemNumber or ID
    ''' </summary>
    Public Function Find(ByVal PayGradeID As Integer) As JobPayGrade
        Dim rows() As dsJobPaygrades.JobPaygradesRow

        ' Filters rows already in the table, not the database, so DBFind must run first.
        ' GetUpperBound(0) is -1 for no match, 0 for one match and 1 or more for duplicates: two
        ' matches give 1 and throw, and none returns Nothing.
        rows = _table.Select("PayGradeID = " & PayGradeID.ToString)

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple JobPayGrades found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New JobPayGrade(rows(0))
        End If
    End Function

    ''' <summary>
    ''' GradeLevel is compared unquoted, so PayGradeLevel must be numeric text; "3" with JobID 12
    ''' builds GradeLevel = 3 AND JobID = 12. A lone String argument picks the ItemNumber overload
    ''' below, and a lone Integer picks the PayGradeID one.
    ''' </summary>
    Public Function Find(ByVal PayGradeLevel As String, ByVal JobID As Integer) As JobPayGrade
        Dim rows() As dsJobPaygrades.JobPaygradesRow

        rows = _table.Select("GradeLevel = " & PayGradeLevel.ToString & " AND JobID = " & JobID.ToString)

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple JobPayGrades found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New JobPayGrade(rows(0))
        End If
    End Function

    Public Function Find(ByVal ItemNumber As String) As JobPayGrade
        Dim rows() As dsJobPaygrades.JobPaygradesRow

        ' The value is wrapped in single quotes, so the filter compares it as a string.
        rows = _table.Select("ItemNumber = '" & ItemNumber.ToString & "'")

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple Items found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New JobPayGrade(rows(0))
        End If
    End Function
    Public Function BuildPaygradeIDListString() As String
        Dim JobPay As JobPayGrade
        ' Starting with -1 keeps the parenthesized list non-empty: an empty collection yields
        ' "(-1)" and grades 5 and 7 yield "(-1,5,7)". For Each goes through GetEnumerator, so an
        ' active filter limits which ids appear.
        Dim strJobPayList As String = "(-1"

        For Each JobPay In Me
            strJobPayList = strJobPayList & "," & JobPay.PayGradeID
        Next
        strJobPayList = strJobPayList & ")"
        Return strJobPayList
    End Function

#Region "Strongly typed overrides of TableCollectionBase"
    ''' <summary>
    ''' Allows access to the individual objects in the collection
    ''' </summary>
    ''' <param name="index">The index of the object to retrieve (zero based)</param>
    ''' <value>The JobPayGrades object at the specified location</value>
    ''' <remarks>Part of the IEnumerable implementation to make the list enumerable</remarks>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Routes the base class's untyped access through the typed Item, so filtering is
            ' applied the same way.
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Allows access to the individual objects in the collection
    ''' </summary>
    ''' <param name="index">The index of the object to retrieve (zero based)</param>
    ''' <value>The JobPayGrades object at the specified location</value>
    ''' <remarks>Part of the IEnumerable implementation to make the list enumerable</remarks>
    Default Public Overloads Property Item(ByVal index As Integer) As JobPayGrade
        Get
            Dim row As dsJobPaygrades.JobPaygradesRow
            ' With a filter active, index counts within the base class's FilteredRows rather than
            ' the table, so index 0 is the first filtered row. Each call returns a fresh wrapper
            ' around the same row, so edits made through it land in the table.
            If Not _bFilterActive Then
                row = _table.Item(index)
                ' Create the object here.
                Return New JobPayGrade(row)
            Else
                With FilteredRows
                    row = .Item(index)
                    ' Create the object here
                    Dim _cls As New JobPayGrade(row)
                    .Item(index) = row
                    Return _cls
                End With
            End If
        End Get
        Set(ByVal Value As JobPayGrade)
            ' An entry can't be replaced by index; changes go through the returned object's
            ' properties instead.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' Adds a new object to the typed collection (polymorphic)
    ''' </summary>
    ''' <param name="value">The object to add</param>
    ''' <remarks>Typed add method for objects</remarks>
    Public Overrides Sub Add(ByVal value As JobPayGrade)
        Dim Type As New JobPayGrade()
        ' The types must match exactly, so an instance of a class derived from JobPayGrade is
        ' rejected. The comparison object above runs New() and so creates its own separate dataset
        ' and row.
        If value.GetType Is Type.GetType Then
            _table.AddJobPaygradesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    ''' <summary>
    ''' Removes the specified object from the list
    ''' </summary>
    ''' <param name="value">The object to remove</param>
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, JobPayGrade))
    End Sub
    ''' <summary>
    ''' Removes the specified object from the list
    ''' </summary>
    ''' <param name="value">The object to remove</param>
    Public Overloads Overrides Function Remove(ByVal value As JobPayGrade) As Boolean

        Dim row As dsJobPaygrades.JobPaygradesRow

        ' Removal is refused while a filter is active; otherwise the whole table is searched.
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        ' Only the first row with a matching PayGradeID is removed, and Rows.Remove takes it out
        ' of the table outright instead of marking it Deleted. Returning right away stops the For
        ' Each from going on over the changed collection; if nothing matches, the function ends
        ' and returns the Boolean default, False.
        For Each row In _table.Rows
            If row.PayGradeID = value.PayGradeID Then
                _table.Rows.Remove(row)
                Return True
            End If
        Next
    End Function
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of JobPayGrade)
        ' The plain enumerator reads the parent list live at each step, so it ignores the filter
        ' and sort strings handed to it and follows changes to the list.
        Return New JobPayGradesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of JobPayGrade)
        ' The locked enumerator takes a snapshot of the current rows matching the filter, in sort
        ' order, when it is created; later changes to the table do not alter what it walks.
        Return New JobPayGradesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    Public Class JobPayGradesEnumerator
        Implements System.Collections.Generic.IEnumerator(Of JobPayGrade)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on index 0, before any row is read.
        ''' </summary>
        Private _iCurrentRow As Integer = -1

        Private _ParentList As JobPayGradesList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsJobPaygrades.JobPaygradesDataTable, ByVal ParentList As JobPayGradesList, ByVal filter As String, ByVal sort As String, Optional ByVal IsLocked As Boolean = False)
            If IsLocked Then
                ' DataViewRowState.CurrentRows leaves out deleted rows. _rows and _IsLocked are
                ' set only in locked mode; otherwise _rows stays Nothing and is never read.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property Ienumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public ReadOnly Property Current() As JobPayGrade Implements System.Collections.Generic.IEnumerator(Of JobPayGrade).Current
            Get
                Dim row As dsJobPaygrades.JobPaygradesRow
                ' Locked mode indexes the snapshot; otherwise the parent's filter state is checked
                ' on every read, so switching the filter mid-walk changes which rows come back.
                If _IsLocked Then
                    With _rows
                        row = .Item(_iCurrentRow)
                        ' Create the object here
                        Dim _cls As New JobPayGrade(row)
                        .Item(_iCurrentRow) = row
                        Return _cls
                    End With
                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            row = .Item(_iCurrentRow)
                            ' Create the object here
                            Dim _cls As New JobPayGrade(row)
                            .Item(_iCurrentRow) = row
                            Return _cls
                        End With
                    Else
                        row = _ParentList._table.Item(_iCurrentRow)
                        ' Create the object here.
                        Return New JobPayGrade(row)
                    End If
                End If
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' The index advances first and is then checked against the last valid index: with 3
            ' rows, calls return True for 0, 1 and 2 and False at 3. Unlocked mode compares
            ' against the parent's Count at that moment.
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
                Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
                Return True
            End If
        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Goes back to before the first row; a locked enumerator keeps its original snapshot.
            _iCurrentRow = -1
        End Sub
    End Class
#End Region
End Class
