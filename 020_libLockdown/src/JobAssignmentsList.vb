' Keeps job assignment rows in a typed dataset and exposes them as a collection of JobAssignment
' objects. The DBFind overloads fill it by queuing search parameters on the shared global Database
' object and then running DBSelectQuery. The dated overloads first queue a date-range parameter
' group. The overloads that take a warnings string run a dated search, then drop assignments
' already covered by non-void payroll in that period. Other members build parenthesized ID lists
' for later InList searches, promote pay grades, fill unpaid days, report residents with too many
' assigned days, and terminate duplicate assignments. Items are built from rows on each access;
' the locked enumerator works on a row snapshot, so rows can be removed while iterating.
Option Explicit On
Imports clDatabase


Public Class JobAssignmentsList
    Inherits TableCollectionBase(Of JobAssignment)

    ''' <summary>
    ''' Both are created once in the constructor and handed to the base class; every query in this
    ''' class fills _ds, and Find, Item and the enumerators read _table.
    ''' </summary>
    Protected _ds As dsJobAssignments
    Protected _table As dsJobAssignments.JobAssignmentsDataTable


    Public Sub New()
        MyBase.New()

        Dim dc As DataColumn
        _ds = New dsJobAssignments
        _table = _ds.JobAssignments

        ' Only the first autoincrement column is changed. With seed and step both -1, rows created
        ' in memory get -1, -2, -3 and so on, which keeps them apart from stored rows; the All and
        ' facility queries select those with JobAssignmentID greater than 0.
        For Each dc In _ds.Tables(0).Columns
            If dc.AutoIncrement Then
                dc.AutoIncrementSeed = -1
                dc.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base class works through these references, so they must point at the same dataset
        ' and table this class queries into.
        Me._Baseds = _ds
        Me.Basetable = _table

    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Purpose:    Creates a new JobAssignment
    '----------------------------------------------------------------------------------------------------
    Public Function NewJobAssignment() As JobAssignment
        ' The object is built against this list's dataset, whose autoincrement column counts down
        ' from -1.
        Return New JobAssignment(_ds)
    End Function

    ''' <summary>
    ''' The 1000-range types are handled only by the DBFind overloads that take AlreadyPaidWarnings;
    ''' the last two members have no explicit value, so they follow 1002 and become 1003 and 1004.
    ''' </summary>
    Public Enum DBFindEnum
        ByID = 1
        All = 2
        AllByEntityID = 3
        AllActiveByEntityID = 4
        AllByEntityIDWithDeleted = 6

        AllByFacilityID = 100
        AllByEntityIDFacilityID = 101
        AllActiveByEntityIDFacilityID = 102

        AllActiveByFacilityID = 103
        ActiveByJobID = 104

        AllNeedingAutoPromote = 105
        AllUnpaidByFacilityID = 106

        AllActiveByJobID = 107

        ByIDList = 108
        ByFacilityIDAndLocation1WithJobFilter = 109
        ByJobPaygradeID = 110

        ByIdListAndPaygradeIDList_OrderByJobThenPaygrade = 111

        ByStationID = 112
        ByStationIDOrderedByResidentThenJob = 113

        AllByFacilityIDNoPaymentsInPeriod = 1000
        AllByFacilityIDAndLocation1WithJobFilterNoPaymentsInPeriod = 1001
        AllByEntityIDAndFacilityIDNoPaymentsInPeriod = 1002
        dbfind_RecurringByFacilityID
        JobID
    End Enum

    ''' <summary>
    ''' Handles only AllByFacilityIDAndLocation1WithJobFilterNoPaymentsInPeriod; for any other Type
    ''' it just clears (when asked) and resets the cursor.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value1 As Object, ByVal Value2 As Object, ByVal FacilityID As Integer, _
            ByVal StartDate As Date, ByVal EndDate As Date, ByRef AlreadyPaidWarnings As String)

        If ClearRecords Then Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.AllByFacilityIDAndLocation1WithJobFilterNoPaymentsInPeriod
                ' Seven arguments with two values resolve to the dated Value1/Value2 overload, so
                ' the date group is queued before the location and job-list filter.
                DBFind(ClearRecords, DBFindEnum.ByFacilityIDAndLocation1WithJobFilter, Value1, Value2, FacilityID, _
                    StartDate, EndDate)
                ' Removal must follow the load, because it checks payroll only for the assignments
                ' now in the list.
                RemovePaidAssignments(StartDate, EndDate, AlreadyPaidWarnings)

        End Select

    End Function

    ''' <summary>
    ''' Handles the two single-value "no payments in period" types; any other Type only clears and
    ''' resets the cursor.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value As Object, ByVal FacilityID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, _
            ByRef AlreadyPaidWarnings As String)

        If ClearRecords Then Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.AllByFacilityIDNoPaymentsInPeriod
                ' The FacilityID argument is not used here; the facility comes from the global
                ' current facility, and Value is replaced by 0.
                DBFind(ClearRecords, DBFindEnum.AllByFacilityID, 0, Globals.GlobalSettings.CurrentFacility.FacilityID, StartDate, EndDate)
                RemovePaidAssignments(StartDate, EndDate, AlreadyPaidWarnings)

            Case DBFindEnum.AllByEntityIDAndFacilityIDNoPaymentsInPeriod
                DBFind(ClearRecords, DBFindEnum.AllByEntityIDFacilityID, Value, Globals.GlobalSettings.CurrentFacility.FacilityID, _
                    StartDate, EndDate)
                RemovePaidAssignments(StartDate, EndDate, AlreadyPaidWarnings)

        End Select

    End Function

    ''' <summary>
    ''' Loads the non-void payroll transactions for every assignment in the list, then their payroll
    ''' details. It removes each assignment that has a detail whose pay period overlaps
    ''' StartDate..EndDate, and appends one warning line per removed assignment to
    ''' AlreadyPaidWarnings.
    ''' </summary>
    Private Sub RemovePaidAssignments(ByVal StartDate As Date, ByVal EndDate As Date, _
            ByRef AlreadyPaidWarnings As String)

        Dim FinEntities As New FinancialEntityList
        Dim findEntity As FinancialEntity
        Dim Residents As ResidentWorkerJobList
        Dim Grades As JobPayGradesList
        Dim sJobAssignmentIDList As String
        Dim transactions As New TransactionList
        Dim trans As Transaction
        Dim payrollDetails As New PayrollDetailList
        Dim detail As PayrollDetail
        Dim sTransactionIDList As String
        Dim assignment As JobAssignment
        Dim assignments As JobAssignmentsEnumerator

        ' The list always starts with -1, so an empty collection still yields "(-1)" rather than
        ' an empty list in the InList queries below.
        sJobAssignmentIDList = BuildJobAssignmentIDListString()

        ' Transactions are loaded first because the detail query needs their IDs; both sets are
        ' loaded once and then filtered in memory per assignment.
        transactions.DBFind(True, TransactionList.DBFindEnum.PayrollsNoVoidsByJobAssignmentList, sJobAssignmentIDList)
        sTransactionIDList = transactions.BuildTransactionIDList()
        payrollDetails.DBFind(True, PayrollDetailList.DBFindEnum.ByTransactionIDList, sTransactionIDList)

        ' A locked enumerator iterates a snapshot of rows, so RemoveRow below does not shift the
        ' rows still to be visited.
        assignments = DirectCast(GetLockedEnumerator(), JobAssignmentsEnumerator)
        Do While assignments.MoveNext()
            assignment = assignments.Current
            ' Narrows the already-loaded transactions to this assignment; each pass replaces the
            ' previous filter.
            transactions.ActivateFilter("JobAssignmentID = " & CStr(assignment.JobAssignmentID), "", DataViewRowState.CurrentRows)

            For Each trans In transactions
                detail = payrollDetails.Find(PayrollDetailList.FindEnum.ByTransactionID, trans.TransactionID)

                ' Overlap test: the period starts inside the range, ends inside it, or spans it.
                ' With a range of days 1–31, a period of days -14 to 15 matches on its end, one of
                ' days -30 to 60 matches on the third clause, and one of days -30 to -2 does not
                ' match.
                If (detail.PayPeriodStartDate >= StartDate And detail.PayPeriodStartDate <= EndDate) _
                        Or (detail.PayPeriodEndDate >= StartDate And detail.PayPeriodEndDate <= EndDate) _
                        Or (detail.PayPeriodStartDate < StartDate And detail.PayPeriodEndDate > EndDate) Then
                    FinEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, assignment.EntityID)
                    ' Residents and grades are loaded on the first match only, and then reused for
                    ' every later warning line.
                    If Residents Is Nothing Then
                        Residents = New ResidentWorkerJobList
                        Grades = New JobPayGradesList
                        Residents.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)
                        Grades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
                    End If
                    ' With no entity found, the line names the payroll transaction instead of the
                    ' resident.
                    If FinEntities.Count > 0 Then
                        findEntity = FinEntities.Item(0)

                        ' The ?. means a grade missing from Grades gives empty parentheses "()"
                        ' instead of stopping the line, since & treats Nothing as an empty string.
                        AlreadyPaidWarnings &= findEntity.ResidentIDString _
                            & "   " & findEntity.Name _
                            & "   " & Residents.Find(assignment.JobID).Name _
                            & " (" & Grades.Find(assignment.JobPayGradeID)?.Name & ") " _
                            & detail.PayPeriodStartDate.ToShortDateString() & " to " _
                            & detail.PayPeriodEndDate.ToShortDateString() & vbNewLine
                    Else
                        AlreadyPaidWarnings &= "UNKNOWN RESIDENT Payroll Transaction: " & CStr(detail.TransactionID) & vbNewLine
                    End If
                    ' Exit For follows removal, so each assignment gives at most one warning and
                    ' is removed once, even when several of its payrolls overlap.
                    RemoveRow(assignment.DataRow)
                    Exit For
                End If
            Next

        Loop
    End Sub

    ''' <summary>
    ''' Queues the date-range group, then lets the four-argument overload add the type's parameters;
    ''' both sets reach the same DBSelectQuery call.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value As Object, ByVal FacilityID As Integer, _
            ByVal StartDate As Date, ByVal EndDate As Date)

        If ClearRecords Then Clear()
        Me._iCurrentRow = 0

        AddDateParameters(StartDate, EndDate)

        Me.DBFind(ClearRecords, Type, Value, FacilityID)

    End Function

    ''' <summary>
    ''' Queues the date-range condition as nested groups on the shared Database: not deleted, plus
    ''' group 11 under the root, which holds group 12 (assigned between StartDate and EndDate) and
    ''' group 13 (assigned on or before StartDate, with DateTerminated conditions in its child group
    ''' 14).
    ''' </summary>
    Private Sub AddDateParameters(ByVal StartDate As Date, ByVal EndDate As Date)
        Dim db As Database

        db = Globals.GlobalSettings.Database

        db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

        ' Group numbers are parent links: the second argument names the enclosing group, with 0 as
        ' the root, so 12 and 13 sit in 11 and 14 sits in 13.
        db.AddSelectGroup(11, 0, SearchParameterGroup.LogicalOperationEnum.AndOperation)

        db.AddSelectGroup(12, 11, SearchParameterGroup.LogicalOperationEnum.OrOperation)
        db.AddSelectParameter("DateAssigned", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 12)
        db.AddSelectParameter("DateAssigned", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 12)

        db.AddSelectGroup(13, 11, SearchParameterGroup.LogicalOperationEnum.OrOperation)
        db.AddSelectParameter("DateAssigned", StartDate, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 13)

        db.AddSelectGroup(14, 13, SearchParameterGroup.LogicalOperationEnum.AndOperation)
        ' The DateTerminated literal is passed as a string, unlike the Date values around it.
        db.AddSelectParameter("DateTerminated", "1/1/1900", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 14)
        db.AddSelectParameter("DateTerminated", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 14)

    End Sub

    ''' <summary>
    ''' Each case queues its conditions and runs its own DBSelectQuery. The two cases at the end run
    ''' nothing here, because their types need two values and are served by the Value1/Value2
    ''' overload.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value As Object, ByVal FacilityID As Integer)

        Dim db As clDatabase.Database
        Dim adapter As IDbDataAdapter

        ' The parameters are queued on the global Database object, so any queued earlier, such as
        ' the date group, join this query.
        db = Globals.GlobalSettings.Database
        adapter = Globals.GlobalSettings.Database.TableAdapters.JobAssignments.DataAdapter

        If ClearRecords Then Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                ' The single-condition form of DBSelectQuery: JobAssignmentID equal to Value, with
                ' no IsDeleted test, so a deleted row is still found by ID.
                db.DBSelectQuery(ClearRecords, _ds, adapter, "JobAssignmentID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.All
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' The trailing JobAssignmentID > 0 condition excludes any row whose ID is 0 or
                ' negative.
                db.DBSelectQuery(ClearRecords, _ds, adapter, "JobAssignmentID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            Case DBFindEnum.AllByEntityID
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.AllActiveByEntityID
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.AllByEntityIDWithDeleted
                ' The IsDeleted test is left out, so deleted assignments of the entity come back
                ' too.
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.AllByEntityIDFacilityID
                db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.AllActiveByEntityIDFacilityID
                db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            ' Returns active and inactive assignments alike; only deleted ones are excluded.
            Case DBFindEnum.AllByFacilityID
                db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter, "JobAssignmentID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            ' The recurring assignments are the facility's standing ones: active and not deleted.
            Case DBFindEnum.AllActiveByFacilityID, DBFindEnum.dbfind_RecurringByFacilityID
                db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter, "JobAssignmentID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            ' Same conditions as AllActiveByJobID below, plus the JobAssignmentID > 0 condition.
            Case DBFindEnum.ActiveByJobID
                db.AddSelectParameter("JobID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter, "JobAssignmentID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            Case DBFindEnum.AllNeedingAutoPromote
                ' Joins each assignment to its pay grade so the grade's promotion settings can be
                ' tested in the same query.
                db.AddJoinParameter("JobAssignments.JobPayGradeID", "JobPayGrades.PayGradeID")
                db.AddSelectParameter("JobAssignments.IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobAssignments.IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobPayGrades.DaysUntilPromotion", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobPayGrades.IsAutoPromote", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' Passthrough inserts this text as written. Today's date is formatted with
                ' ToShortDateString, so the literal follows the current culture's short date
                ' format. A row assigned 40 days ago to a grade with DaysUntilPromotion 30
                ' qualifies; one assigned 20 days ago does not.
                db.AddSelectParameter("JobAssignments.DateAssigned + JobPayGrades.DaysUntilPromotion <= '" & Date.Today.ToShortDateString & "'", _
                                      0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.AllUnpaidByFacilityID
                db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' Picks assignments that still carry unpaid days; a value of 0 or below is left
                ' out.
                db.AddSelectParameter("UnpaidDaysWorked", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.AllActiveByJobID
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            ' Every undeleted assignment of the job in Value, active or not.
            Case DBFindEnum.JobID
                db.AddSelectParameter("IsDeleted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.ByIDList
                ' A FacilityID of 0 or less adds no facility test, so IDs from any facility match.
                ' Value must be a parenthesized list such as the one
                ' BuildJobAssignmentIDListString returns.
                If FacilityID > 0 Then db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobAssignmentID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.ByJobPaygradeID
                If FacilityID > 0 Then db.AddSelectParameter("FacilityID", FacilityID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobPayGradeID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.ByStationID
                If FacilityID > 0 Then db.AddSelectParameter("FacilityID", FacilityID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("CreatedStationID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' NoTest parameters add no filter; they only set the sort order, here oldest
                ' assignment first.
                db.AddSelectParameter("DateAssigned", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            Case DBFindEnum.ByStationIDOrderedByResidentThenJob
                ' The joins are needed only for sorting: rows are ordered by last, sur, first and
                ' middle name, then by JobAssignmentID descending, so the newest assignment of a
                ' resident comes first.
                db.AddJoinParameter("JobAssignments.EntityID", "Entities.EntityID")
                db.AddJoinParameter("JobAssignments.JobID", "ResidentWorkerJob.JobID")
                db.AddJoinParameter("JobAssignments.JobPaygradeID", "JobPaygrades.PaygradeID")
                If FacilityID > 0 Then db.AddSelectParameter("JobAssignments.FacilityID", FacilityID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobAssignments.CreatedStationID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Entities.LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.SurName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.MiddleName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("JobAssignments.JobAssignmentID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, adapter)

            ' These types need two values and do nothing in this overload; use the Value1/Value2
            ' overload instead.
            Case DBFindEnum.ByFacilityIDAndLocation1WithJobFilter

            Case DBFindEnum.ByIdListAndPaygradeIDList_OrderByJobThenPaygrade

        End Select

    End Function

    ''' <summary>
    ''' Queues the date group before the type's conditions.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value1 As Object, ByVal Value2 As Object, ByVal FacilityID As Integer, _
            ByVal StartDate As Date, ByVal EndDate As Date)

        AddDateParameters(StartDate, EndDate)

        Me.DBFind(ClearRecords, Type, Value1, Value2, FacilityID)

    End Function

    ''' <summary>
    ''' Unlike the single-value overload, this one runs DBSelectQuery once after the Select, for
    ''' every Type, including types with no case here.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, _
            ByVal Value1 As Object, ByVal Value2 As Object, ByVal FacilityID As Integer)

        Dim db As clDatabase.Database
        Dim adapter As IDbDataAdapter

        db = Globals.GlobalSettings.Database
        adapter = Globals.GlobalSettings.Database.TableAdapters.JobAssignments.DataAdapter

        If ClearRecords Then Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByFacilityIDAndLocation1WithJobFilter
                db.AddJoinParameter("JobAssignments.EntityID", "Entities.EntityID")
                ' Value1 is matched with LikeString against the resident's Location1, Value2 is a
                ' parenthesized job ID list, and results are sorted by resident name.
                db.AddSelectParameter("Entities.Location1", Value1, clDatabase.SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobID", Value2, clDatabase.SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("FacilityID", FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Entities.Name", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            ' Value1 is a job ID list and Value2 a pay grade ID list, both parenthesized. The
            ' joins supply sort keys: job name, grade level, resident name, then SSNString.
            Case DBFindEnum.ByIdListAndPaygradeIDList_OrderByJobThenPaygrade
                db.AddJoinParameter("JobAssignments.JobPayGradeID", "JobPayGrades.PaygradeID")
                db.AddJoinParameter("JobAssignments.JobID", "ResidentWorkerJob.JobID")
                db.AddJoinParameter("JobAssignments.EntityID", "Entities.EntityID")
                If FacilityID > 0 Then
                    db.AddSelectParameter("FacilityID", FacilityID, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                End If
                ' IsActive is passed as a Boolean here, where the other cases pass 1.
                db.AddSelectParameter("JobAssignments.IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobAssignments.JobID", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("JobAssignments.JobPayGradeID", Value2, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ResidentWorkerJob.Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("JobPayGrades.GradeLevel", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.SSNString", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

        End Select

        db.DBSelectQuery(ClearRecords, _ds, adapter)

    End Function

#Region " Find "
    Public Enum FindEnum
        ByJobAssignmentID = 0
        ByEntityID = 1
    End Enum

    ''' <summary>
    ''' Searches only the rows already loaded in _table, not the database. It returns Nothing when
    ''' none match and throws when more than one does.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As JobAssignment
        Dim rows() As clDatabase.dsJobAssignments.JobAssignmentsRow

        Select Case Type
            Case FindEnum.ByEntityID
                ' Value is inserted as written into the Select expression, so it must be a numeric
                ' ID.
                rows = DirectCast(Me._table.Select("EntityID = " & Value.ToString()), clDatabase.dsJobAssignments.JobAssignmentsRow())
            Case FindEnum.ByJobAssignmentID
                rows = DirectCast(Me._table.Select("JobAssignmentID = " & Value.ToString()), clDatabase.dsJobAssignments.JobAssignmentsRow())
        End Select

        ' GetUpperBound(0) is the count minus one: 0 means exactly one row, -1 means none, and
        ' anything above 0 means duplicates.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple entities found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New JobAssignment(rows(0))

    End Function
#End Region

    ''' <summary>
    ''' Scans every row of the table, ignoring any active filter; with no match the function falls
    ''' through and returns the Boolean default, False.
    ''' </summary>
    Public Function ContainsEntityID(ByVal EntityID As Long) As Boolean
        Dim row As clDatabase.dsJobAssignments.JobAssignmentsRow

        For Each row In _ds.Tables(0).Rows
            If row.EntityID = EntityID Then
                Return True
            End If
        Next

    End Function

    ''' <summary>
    ''' Promotes jobs who are set up for auto-promotion and have been assigned for the required time base.
    ''' </summary>
    Public Sub AutoPromoteJobs()
        ' For each assignment, loads the active grades of its job and finds its current grade.
        ' Each time the days since assignment reach that grade's DaysUntilPromotion, it moves the
        ' assignment to the promotion grade, restarts DateAssigned at now and saves.
        Dim asgmt As JobAssignment
        Dim grades As JobPayGradesList = New JobPayGradesList
        Dim paygrade As JobPayGrade
        Dim ts As TimeSpan

        For Each asgmt In Me
            ' Grades are reloaded for each assignment because the set depends on that assignment's
            ' job.
            grades.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, asgmt.JobID)
            paygrade = grades.Find(asgmt.JobPayGradeID)

            ts = DateNow().Subtract(asgmt.DateAssigned)
            If Not paygrade Is Nothing AndAlso paygrade.IsAutoPromote Then
                ' ts carries the leftover days into the next check. Assigned 100 days ago, with a
                ' 30-day grade whose promotion grade needs 60: 100 >= 30 promotes and leaves 70;
                ' 70 >= 60 promotes again. ts then becomes -60, because DateAssigned was reset to
                ' now, so the loop stops.
                Do While ts.Days >= paygrade.DaysUntilPromotion And paygrade.IsAutoPromote
                    ts = DateNow().Subtract(asgmt.DateAssigned.AddDays(paygrade.DaysUntilPromotion))
                    paygrade = asgmt.PromotionPaygrade()
                    ' The loop ends when no promotion grade exists, leaving the last grade in
                    ' place.
                    If paygrade Is Nothing Then Exit Do

                    asgmt.JobPayGradeID = paygrade.PayGradeID
                    asgmt.DateAssigned = DateNow()
                    asgmt.DBUpdate(Nothing)
                Loop
            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds a parenthesized list for InList searches, starting with -1 so it is never empty; IDs
    ''' 5 and 9 give "(-1,5,9)". It iterates Me, so an active filter limits the IDs.
    ''' </summary>
    Public Function BuildJobAssignmentIDListString() As String
        Dim Result As String = "(-1"
        Dim row As JobAssignment

        For Each row In Me
            Result &= "," & CStr(row.JobAssignmentID)
        Next

        Result &= ")"

        Return Result

    End Function

    ''' <summary>
    ''' Same form as the assignment ID list, over EntityID; an entity with several assignments
    ''' appears once per assignment.
    ''' </summary>
    Public Function BuildEntityIDListString() As String
        Dim Result As String = "(-1"
        Dim row As JobAssignment

        For Each row In Me
            Result &= "," & CStr(row.EntityID)
        Next

        Result &= ")"

        Return Result

    End Function

    ''' <summary>
    ''' Same form, over JobID; repeated jobs are kept.
    ''' </summary>
    Public Function BuildJobIDListString() As String
        Dim Result As String = "(-1"
        Dim row As JobAssignment

        For Each row In Me
            Result &= "," & CStr(row.JobID)
        Next

        Result &= ")"

        Return Result

    End Function

    ''' <summary>
    ''' Same form, over JobPayGradeID; repeated grades are kept.
    ''' </summary>
    Public Function BuildJobPayGradeIDListString() As String
        Dim Result As String = "(-1"
        Dim row As JobAssignment

        For Each row In Me
            Result &= "," & CStr(row.JobPayGradeID)
        Next

        Result &= ")"

        Return Result

    End Function

    ''' <summary>
    ''' Sets UnpaidDaysWorked from the assigned days in the period, only for assignments whose value
    ''' is -1 and whose grade has the MonthsOverrideable pay type; all grades are loaded once up
    ''' front.
    ''' </summary>
    Public Sub AssignDefaultUnpaidDays(ByVal StartDate As Date, ByVal EndDate As Date)
        Dim ua As New JobAssignmentsList
        Dim grades As JobPayGradesList
        Dim grade As JobPayGrade

        ' ua is filled from the current rows before the loop changes anything, and it is passed to
        ' AssignedDaysInPeriod with each assignment.
        CopyInto(ua.BaseDataset, "", DataViewRowState.CurrentRows)
        grades = New JobPayGradesList
        grades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)

        For Each assgn As JobAssignment In Me
            If assgn.UnpaidDaysWorked = -1 Then
                grade = grades.Find(assgn.JobPayGradeID)

                ' An assignment whose grade is not found, or has another pay type, keeps its -1.
                If Not grade Is Nothing AndAlso grade.PayType = JobPayGrade.PayTypes.MonthsOverrideable Then
                    assgn.UnpaidDaysWorked = assgn.AssignedDaysInPeriod(StartDate, EndDate, ua)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns one line for each resident whose assigned days in the period, summed over
    ''' monthly-paid assignments, pass the threshold in BuildOverlappingDateWarning; with no rows it
    ''' returns an empty string.
    ''' </summary>
    Public Function OverlappingAssignmentWarnings(ByVal StartDate As Date, ByVal EndDate As Date) As String
        Dim result As String = ""
        Dim uas As New JobAssignmentsList : Dim ua As JobAssignment
        Dim resi As FinancialEntity : Dim resis As New FinancialEntityList
        Dim grades As New JobPayGradesList : Dim grade As JobPayGrade
        Dim current As Integer : Dim days As Integer

        CopyInto(uas.BaseDataset, "", DataViewRowState.CurrentRows)
        ' Sorting by EntityID puts each resident's assignments next to each other, which the
        ' running total below depends on.
        uas.ActivateFilter("", "EntityID ASC", DataViewRowState.CurrentRows)
        grades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)

        current = 0
        ' current starts at the first row's entity, so the first row does not trigger a warning
        ' check for a resident with no rows.
        If uas.Count > 0 Then
            current = uas.Item(0).EntityID

            For Each ua In uas
                ' When the entity changes, the finished resident's total is checked and the count
                ' restarts.
                If current <> ua.EntityID Then
                    result &= BuildOverlappingDateWarning(days, EndDate, current, resis)
                    current = ua.EntityID : days = 0
                End If

                grade = grades.Find(ua.JobPayGradeID)
                ' Only grades paid by months, either pay type, with both monthly and daily rates
                ' above 0 add to the total.
                If Not grade Is Nothing AndAlso ((grade.PayType = JobPayGrade.PayTypes.MonthsOverrideable _
                        Or grade.PayType = JobPayGrade.PayTypes.MonthsAssigned) _
                        And (grade.PayRateMonthly > 0 And grade.PayRateDaily > 0)) Then
                    days += ua.AssignedDaysInPeriod(StartDate, EndDate)
                End If

            Next
            ' The last resident has no following entity change, so it is checked here after the
            ' loop.
            result &= BuildOverlappingDateWarning(days, EndDate, current, resis)

        End If

        Return result

    End Function

    ''' <summary>
    ''' Returns the resident's ID string and name when Days passes the threshold, and Nothing
    ''' otherwise; the caller's &amp; treats Nothing as an empty string.
    ''' </summary>
    Private Function BuildOverlappingDateWarning(ByVal Days As Integer, ByVal EndDate As Date, ByVal EntityID As Integer, _
            ByVal Residents As FinancialEntityList) As String
        Dim resi As FinancialEntity
        Dim result As String

        ' More than 30 days always warns unless the period ends on day 31 and the count is exactly
        ' 31. With Days 31 and an end on day 31 there is no warning; with an end on day 30, or
        ' with Days 32, there is a warning.
        If Days > 30 And (EndDate.Day < 31 Or Days > 31) Then
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)
            ' The entity lookup is run only for residents that need a warning.
            resi = Residents.Item(0)
            result = resi.ResidentIDString & " " & resi.Name & vbNewLine
            Days = 0
        End If

        Return result

    End Function

    ''' <summary>
    ''' Works on the active assignments of the global current facility. For each resident and pay
    ''' grade pair with more than one assignment, it terminates and saves every one except the
    ''' earliest assigned, and returns how many it terminated.
    ''' </summary>
    Public Shared Function TerminateDuplicateJobAssignments() As Integer
        Dim result As Integer = 0
        Dim assignments As New JobAssignmentsList : Dim asgmt As JobAssignment
        Dim Residents As New FinancialEntityList : Dim resi As FinancialEntity
        Dim grades As New JobPayGradesList : Dim grade As JobPayGrade
        Dim asLast As JobAssignment

        ' load the data
        assignments.DBFind(True, DBFindEnum.AllActiveByFacilityID, 0, Globals.GlobalSettings.CurrentFacility.FacilityID)
        ' The entity and grade lists come from the loaded assignments, so only residents and
        ' grades with at least one active assignment are looped over.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, assignments.BuildEntityIDListString, 0, 0)
        grades.DBFind(True, JobPayGradesList.DBFindEnum.PayGradeIDList, assignments.BuildJobPayGradeIDListString)

        ' look for duplicate job/paygrade for each resident in turn
        For Each grade In grades
            For Each resi In Residents
                ' The filter is sorted by DateAssigned ascending, so Item(0) in the block below is
                ' the earliest assignment, the one kept.
                assignments.ActivateFilter("EntityID = " & resi.EntityID & " AND JobPayGradeID = " & grade.PayGradeID, "DateAssigned ASC", DataViewRowState.CurrentRows)

                If assignments.Count > 1 Then
                    ' yes, there are duplicate jobs/paygrades for this resident
                    asLast = assignments.Item(0)

                    ' Iterating the collection here follows the active filter, so only this
                    ' resident's assignments in this grade are visited.
                    For Each asgmt In assignments
                        If asgmt.JobAssignmentID <> asLast.JobAssignmentID Then
                            ' Each change is saved at once with DBUpdate; the return value counts
                            ' these saves.
                            asgmt.Terminate()
                            asgmt.DBUpdate(Nothing)
                            result += 1
                        End If
                    Next

                End If
            Next
        Next

        Return result

    End Function

    ' Start TableCollectionBase methods to handle collection by making copies of JobAssignment
#Region " TableCollectionBase implementation "

    ''' <summary>
    ''' The std. item notation. The virtual functions will handle the different data source types
    ''' (locked, data, etc.)
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Routes the base class's untyped indexer to the typed Item below.
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Index is into the filtered rows when a filter is active and into the whole table otherwise.
    ''' Each Get builds a new JobAssignment from the row, and Set always throws.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As JobAssignment
        Get

            If Not Me._bFilterActive Then
                'Use primary table (not filtered)
                Dim row As dsJobAssignments.JobAssignmentsRow = Me._table.Item(index)
                Return New JobAssignment(row)
            Else
                'Use Filtered Rows
                Dim rows As List(Of DataRow) = Me.FilteredRows
                Dim row As dsJobAssignments.JobAssignmentsRow = rows.Item(index)
                Dim x As JobAssignment = New JobAssignment(row)
                rows(index) = row
                Return x
            End If

        End Get
        Set(ByVal Value As JobAssignment)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As JobAssignment)
        ' The exact type is compared, so a subclass of JobAssignment is rejected.
        If value.GetType Is GetType(JobAssignment) Then
            Me._table.AddJobAssignmentsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, JobAssignment))
    End Sub

    ''' <summary>
    ''' Throws with a filter active; otherwise it removes the first row with the same
    ''' JobAssignmentID and returns True, or returns the default False when none match.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As JobAssignment) As Boolean
        If Me._bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            Dim drow As dsJobAssignments.JobAssignmentsRow
            For Each drow In Me._table.Rows
                If drow.JobAssignmentID = value.JobAssignmentID Then
                    ' Returning right after the removal stops the For Each before it moves on in
                    ' the changed Rows collection.
                    Me._table.Rows.Remove(drow)
                    Return True
                End If
            Next
        End If
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of JobAssignment)
        ' The unlocked enumerator reads the parent's table or filtered rows at each step, so
        ' changes made while iterating shift what each index points to.
        Return New JobAssignmentsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of JobAssignment)
        ' The locked enumerator takes its rows once, using the current filter and sort, when it is
        ' created.
        Return New JobAssignmentsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Walks the list by index. In locked mode it reads a private row list taken at construction;
    ''' otherwise it reads the parent's filtered rows or table on every access.
    ''' </summary>
    Public Class JobAssignmentsEnumerator
        Implements IEnumerator(Of JobAssignment)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext moves to row 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As JobAssignmentsList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsJobAssignments.JobAssignmentsDataTable, ByVal ParentList As JobAssignmentsList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)

            If IsLocked Then
                ' Only locked mode copies rows; CurrentRows leaves out deleted rows, and the
                ' snapshot is not affected by later removals from the table.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current() As JobAssignment Implements IEnumerator(Of JobAssignment).Current
            Get

                If Me._IsLocked Then
                    'Use locked rows then use rows
                    Dim rows As List(Of DataRow) = Me._rows
                    Dim row As dsJobAssignments.JobAssignmentsRow = rows.Item(Me._iCurrentRow)
                    Dim x As JobAssignment = New JobAssignment(row)
                    rows(Me._iCurrentRow) = row
                    Return x
                Else
                    ' The parent's filter state is checked on each access, so turning a filter on
                    ' or off while iterating changes the source.
                    If Me._ParentList.IsFilterActive Then
                        'Use Filtered Rows
                        Dim rows As List(Of DataRow) = Me._ParentList.FilteredRows
                        Dim row As dsJobAssignments.JobAssignmentsRow = rows.Item(Me._iCurrentRow)
                        Dim x As JobAssignment = New JobAssignment(row)
                        rows(Me._iCurrentRow) = row
                        Return x
                    Else
                        'Use primary table (not filtered)
                        Dim row As dsJobAssignments.JobAssignmentsRow = Me._ParentList._table.Item(Me._iCurrentRow)
                        Return New JobAssignment(row)
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        ''' <summary>
        ''' The limit is the snapshot size in locked mode and the parent's Count otherwise.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me._iCurrentRow += 1

            If Me._IsLocked Then
                If Me._iCurrentRow > Me._rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If Me._iCurrentRow > Me._ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function


        ''' <summary>
        ''' Reset only rewinds the index; a locked snapshot is kept as taken, not taken again.
        ''' </summary>
        Public Sub Reset() Implements IEnumerator.Reset
            Me._iCurrentRow = -1
        End Sub
    End Class

#End Region
    ' End TableCollectionBase methods to handle collection by making copies of JobAssignment

End Class
