Imports clDatabase
''' <summary>
''' One job assignment row: an entity placed in a job at a pay grade from DateAssigned until
''' DateTerminated. The date 12/30/1899 stands for "not set" in every date field, so an assignment
''' with that termination date is still open.
''' </summary>
Public Class JobAssignment : Inherits TableBase

#Region " New and Load "
    Protected _row As dsJobAssignments.JobAssignmentsRow

    Public Enum PromoteDemoteType
        Promotion = 1
        Demotion = 2
    End Enum
    Public Sub New()
        Me.NewPrep()
        Dim ds As New dsJobAssignments
        Me.NewData(ds)
        Me.NewPost()
    End Sub

    Public Sub New(ByRef row As dsJobAssignments.JobAssignmentsRow)
        Me.NewPrep()
        _row = row
        _Baserow = _row
        Me.NewPost()
    End Sub

    Public Sub New(ByRef ds As dsJobAssignments)
        Me.NewPrep()
        NewData(ds)
        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Starts every date at the 12/30/1899 sentinel and every ID at 0, so Validate refuses the row
    ''' until entity, job, grade and assignment date are set. The row is added to the table straight
    ''' away. User, facility and station come from GlobalSettings.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsJobAssignments)
        _row = ds.JobAssignments.NewJobAssignmentsRow
        _Baserow = _row
        _row.JobID = 0
        _row.JobPayGradeID = 0
        _row.EntityID = 0
        _row.DateAssigned = #12/30/1899#
        _row.IsActive = True
        _row.AssignUserID = GlobalSettings.CurrentUser.UserID
        _row.TerminateUserID = GlobalSettings.CurrentUser.UserID
        _row.DateTerminated = #12/30/1899#
        _row.Comment = ""
        _row.FacilityID = GlobalSettings.CurrentFacility.FacilityID
        _row.IsDeleted = False
        _row.DeleteUserID = 0
        _row.DateDeleted = #12/30/1899#
        _row.IsTimesheet = False
        ' -1 means no days have been entered. PayAmount treats 0 as a real entry, so the two
        ' values must stay distinct.
        _row.UnpaidDaysWorked = -1
        _row.UnpaidHoursWorked = 0
        _row.UnpaidOTHoursWorked = 0
        _row.UnpaidBonusAmount = 0
        _row.UnpaidBonusHoursWorked = 0
        _row.Wk1Hours = 0
        _row.Wk2Hours = 0
        _row.Wk3Hours = 0
        _row.Wk4Hours = 0
        _row.Wk5Hours = 0
        _row.Wk6Hours = 0
        _row.PayrollComment = ""
        _row.CreatedStationID = GlobalSettings.Station.StationID
        ds.JobAssignments.AddJobAssignmentsRow(_row)
    End Sub
#End Region

#Region " Public Properties "
    Public ReadOnly Property JobAssignmentID() As Integer
        Get
            Return _row.JobAssignmentID
        End Get
    End Property

    Public Property JobID() As Integer
        Get
            Return _row.JobID
        End Get
        Set(ByVal value As Integer)
            _row.JobID = value
        End Set
    End Property

    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal value As Integer)
            _row.EntityID = value
        End Set
    End Property

    Public Property DateAssigned() As Date
        Get
            Return _row.DateAssigned
        End Get
        '<hack> at conversion from vb6 lockdown, returning time also - trying to trim here any time. </hack>
        Set(ByVal value As Date)
            ' Assigning the short date text to a Date converts it back under the current culture,
            ' so only the calendar date is stored.
            _row.DateAssigned = value.ToShortDateString
        End Set
        '</hack>
    End Property

    Public ReadOnly Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
    End Property

    Public Property IsUserDeleted() As Boolean
        Get
            Return _row.IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _row.IsDeleted = value
        End Set

    End Property

    Public Property IsTimesheet() As Boolean
        Get
            Return _row.IsTimesheet
        End Get
        Set(ByVal value As Boolean)
            _row.IsTimesheet = value
        End Set
    End Property

    Public Property UnpaidDaysWorked() As Integer
        Get
            Return _row.UnpaidDaysWorked
        End Get
        Set(ByVal value As Integer)
            _row.UnpaidDaysWorked = value
        End Set
    End Property

    Public Property UnpaidHoursWorked() As Decimal
        Get
            Return _row.UnpaidHoursWorked
        End Get
        Set(ByVal value As Decimal)
            If value < 0 Then
                Throw New ArgumentException("Unpaid hours worked cannot be negative.")
            End If
            _row.UnpaidHoursWorked = value
        End Set
    End Property

    Public Property UnpaidOTHoursWorked() As Decimal
        Get
            Return _row.UnpaidOTHoursWorked
        End Get
        Set(ByVal value As Decimal)
            If value < 0 Then
                Throw New ArgumentException("Unpaid OT hours worked cannot be negative.")
            End If
            _row.UnpaidOTHoursWorked = value
        End Set
    End Property

    Public Property UnpaidBonusHoursWorked() As Decimal
        Get
            Return _row.UnpaidBonusHoursWorked
        End Get
        Set(ByVal value As Decimal)
            _row.UnpaidBonusHoursWorked = value
        End Set
    End Property

    Public Property UnpaidBonusAmount() As Integer
        Get
            Return _row.UnpaidBonusAmount
        End Get
        Set(ByVal value As Integer)
            _row.UnpaidBonusAmount = value
        End Set
    End Property

    Public Property JobPayGradeID() As Integer
        Get
            Return _row.JobPayGradeID
        End Get
        Set(ByVal value As Integer)
            _row.JobPayGradeID = value
        End Set
    End Property

    Public Property AssignUserID() As Integer
        Get
            Return _row.AssignUserID
        End Get
        Set(ByVal value As Integer)
            _row.AssignUserID = value
        End Set
    End Property

    Public Property TerminateUserID() As Integer
        Get
            Return _row.TerminateUserID
        End Get
        Set(ByVal value As Integer)
            _row.TerminateUserID = value
        End Set
    End Property

    Public Property DeleteUserID() As Integer
        Get
            Return _row.DeleteUserID
        End Get
        Set(ByVal value As Integer)
            _row.DeleteUserID = value
        End Set
    End Property

    Public Property DateTerminated() As Date
        Get
            Return _row.DateTerminated
        End Get
        '<hack> at conversion from vb6 lockdown, returning time also - trying to trim here any time. </hack>
        Set(ByVal value As Date)
            _row.DateTerminated = value.ToShortDateString
        End Set
        '</hack>
    End Property

    Public Property DateDeleted() As Date
        Get
            Return _row.DateDeleted
        End Get
        '<hack> at conversion from vb6 lockdown, returning time also - trying to trim here any time. </hack>
        Set(ByVal value As Date)
            _row.DateDeleted = value.ToShortDateString
        End Set
        '</hack>
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", value)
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

    Public Property Wk1Hours() As Decimal
        Get
            Return _row.Wk1Hours
        End Get
        Set(ByVal value As Decimal)
            _row.Wk1Hours = value
        End Set
    End Property

    Public Property Wk2Hours() As Decimal
        Get
            Return _row.Wk2Hours
        End Get
        Set(ByVal value As Decimal)
            _row.Wk2Hours = value
        End Set
    End Property

    Public Property Wk3Hours() As Decimal
        Get
            Return _row.Wk3Hours
        End Get
        Set(ByVal value As Decimal)
            _row.Wk3Hours = value
        End Set
    End Property

    Public Property Wk4Hours() As Decimal
        Get
            Return _row.Wk4Hours
        End Get
        Set(ByVal value As Decimal)
            _row.Wk4Hours = value
        End Set
    End Property

    Public Property Wk5Hours() As Decimal
        Get
            Return _row.Wk5Hours
        End Get
        Set(ByVal value As Decimal)
            _row.Wk5Hours = value
        End Set
    End Property

    Public Property Wk6Hours() As Decimal
        Get
            Return _row.Wk6Hours
        End Get
        Set(ByVal value As Decimal)
            _row.Wk6Hours = value
        End Set
    End Property

    Public Property PayrollComment() As String
        Get
            Return _row.PayrollComment
        End Get
        Set(ByVal value As String)
            _row.PayrollComment = TruncateStringForDB(_row, "PayrollComment", value, False)
        End Set
    End Property
    
    Public Property CreatedStationID() As Integer
        Get
            Return _row.CreatedStationID
        End Get
        Set(ByVal value As Integer)
            _row.CreatedStationID = value
        End Set
    End Property

#End Region

#Region " Public Methods "
    Protected Overrides Sub Validate()
        Dim ja As JobAssignment

        If _row.EntityID < 1 Then
            Throw New ArgumentException("EntityID must be specified.")
        End If

        ' DateAssigned still at the sentinel means it was never set.
        If _row.DateAssigned = #12/30/1899# Then
            Throw New ArgumentException("Date Assigned must be set.")
        End If

        If _row.JobID < 1 Then
            Throw New ArgumentException("Missing Job for Job Assignment.")
        End If

        If _row.JobPayGradeID < 1 Then
            Throw New ArgumentException("Missing pay grade for Job Assignment.")
        End If

        ' An open termination skips the order check. A termination on the assignment date itself
        ' is allowed.
        If _row.DateTerminated <> #12/30/1899# Then
            If _row.DateTerminated < _row.DateAssigned Then
                Throw New ArgumentException("Termination date cannot be before assignment date.")
            End If
        End If

        ' 1/31/07: Restriction removed. Demotion/promotion via new job assignments will be permitted.
        ' 10/4/07: Restriction put back in place.
        If Me.IsNew Then
            ' Only new rows are checked for duplicates. With barcode assignment enabled, only
            ' active assignments of the entity at this facility are compared. Otherwise every
            ' non-deleted one is compared, including terminated ones.
            Dim alist As New JobAssignmentsList

            If GlobalSettings.UserOptions.JobAssignmentByBarcodeEnable("") = False Then
                alist.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDFacilityID, _row.EntityID, _row.FacilityID)
                alist.ActivateFilter("IsDeleted = 0", "", DataViewRowState.CurrentRows)
            Else
                alist.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByEntityIDFacilityID, _row.EntityID, _row.FacilityID)
            End If
            For Each ja In alist
                ' Only the same pay grade is compared, so another grade of the same job is never a
                ' duplicate here.
                If ja.JobPayGradeID = _row.JobPayGradeID Then
                    If Not CanCreateAssignment(ja) Then
                        Throw New ArgumentException("A resident cannot be assigned the same job more than once. This conflicts with job assignment #" & ja.JobAssignmentID)
                    End If
                End If
            Next
        End If
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.JobAssignments.DataAdapter, rows)
    End Sub

    ' This method returns a reference to the proper pay grade to move the entity with. If it fails, it returns Nothing.
    Public Function PromotionPaygrade() As JobPayGrade
        Dim jpgs As New JobPayGradesList
        Dim jpg As JobPayGrade
        Dim promotedPayGrade As JobPayGrade = Nothing
        Dim currentPayGrade As JobPayGrade

        ' Only the active grades of this job are candidates.
        jpgs.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, JobID)
        currentPayGrade = jpgs.Find(JobPayGradeID)
        ' Normally a higher GradeLevel is the higher grade; with ReversePaygradeLevels the lower
        ' number is higher. Sorting toward the promotion direction makes the first match the
        ' nearest step up. Example: with levels 1, 2 and 3 and current level 2, promotion gives 3,
        ' or 1 when reversed.
        If GlobalSettings.UserOptions.ReversePaygradeLevels("") = True Then
            jpgs.ActivateFilter("", "GradeLevel DESC", DataViewRowState.CurrentRows)
        Else
            jpgs.ActivateFilter("", "GradeLevel ASC", DataViewRowState.CurrentRows)
        End If

        For Each jpg In jpgs
            If GlobalSettings.UserOptions.ReversePaygradeLevels("") = True Then
                If jpg.GradeLevel < currentPayGrade.GradeLevel Then
                    promotedPayGrade = jpg
                    Exit For
                End If
            Else
                If jpg.GradeLevel > currentPayGrade.GradeLevel Then
                    promotedPayGrade = jpg
                    Exit For
                End If
            End If
        Next

        Return promotedPayGrade
    End Function

    ' This method returns a reference to the proper pay grade to move the entity with. If it fails, it returns Nothing.
    Public Function DemotionPaygrade() As JobPayGrade
        Dim jpgs As New JobPayGradesList
        Dim jpg As JobPayGrade
        Dim demotedPayGrade As JobPayGrade = Nothing
        Dim currentPayGrade As JobPayGrade

        jpgs.DBFind(True, JobPayGradesList.DBFindEnum.JobIDActive, JobID)
        currentPayGrade = jpgs.Find(JobPayGradeID)

        ' Mirror of PromotionPaygrade: the opposite sort makes the first lower grade the nearest
        ' step down.
        If GlobalSettings.UserOptions.ReversePaygradeLevels("") = True Then
            jpgs.ActivateFilter("", "GradeLevel ASC", DataViewRowState.CurrentRows)
        Else
            jpgs.ActivateFilter("", "GradeLevel DESC", DataViewRowState.CurrentRows)
        End If

        For Each jpg In jpgs
            If GlobalSettings.UserOptions.ReversePaygradeLevels("") = True Then
                If jpg.GradeLevel > currentPayGrade.GradeLevel Then
                    demotedPayGrade = jpg
                    Exit For
                End If
            Else
                If jpg.GradeLevel < currentPayGrade.GradeLevel Then
                    demotedPayGrade = jpg
                    Exit For
                End If
            End If
        Next

        Return demotedPayGrade
    End Function

    ''' <summary>
    ''' Ends this assignment the day before DateOfPromotion and opens a new one at the next grade
    ''' from that date, in one transaction. Throws when no grade exists in the requested direction.
    ''' </summary>
    Public Function PromoteDemote(ByVal Type As PromoteDemoteType, ByVal DateOfPromotion As Date) As JobAssignment
        If Me.IsNew Then
            Throw New ArgumentException("Can't promote/demote until the job assignment is saved.")
        End If
        If Me.IsDeleted Then
            Throw New ArgumentException("Can't promote/demote a deleted job assignment.")
        End If

        Dim NewJA As JobAssignment = Nothing
        Dim NewJPG As JobPayGrade = Nothing
        Dim AppendMessage As String = ""
        Dim NewMessage As String = ""
        Dim Ent As FinancialEntity
        Dim rwj As ResidentWorkerJob
        Dim l As ResidentWorkerJobList

        Select Case Type
            Case PromoteDemoteType.Promotion
                NewJPG = PromotionPaygrade()
                AppendMessage = "Terminated by Promotion." + vbCrLf
                NewMessage = "Promoted into Assignment."
            Case PromoteDemoteType.Demotion
                NewJPG = DemotionPaygrade()
                AppendMessage = "Terminated by Demotion." + vbCrLf
                NewMessage = "Demoted into Assignment."
        End Select

        If NewJPG IsNot Nothing Then
            Try
                GlobalSettings.Database.JoinTransaction()
                ' Terminate clears IsActive and records the user; its date is replaced on the next
                ' line.
                Me.Terminate()
                ' Example: a promotion on 6/15 ends this assignment on 6/14 and starts the new one
                ' on 6/15.
                Me.DateTerminated = DateOfPromotion.Subtract(New TimeSpan(1, 0, 0, 0)).ToShortDateString
                Me.Comment = AppendMessage + Me.Comment
                ' If we did a same-day promotion/demotion, we just delete the prior job assignment/paygrade rather than terminate the 
                ' existing assignment.
                If Me.DateTerminated < Me.DateAssigned Then
                    ' Same-day case: an assignment begun on DateOfPromotion would end the day
                    ' before it started, so the end is pinned to the start and the row is marked
                    ' deleted. DeleteJobAssignment does not terminate again because IsActive is
                    ' already False.
                    Me.DateTerminated = Me.DateAssigned
                    Me.DeleteJobAssignment()
                End If
                ' The old row is saved before the new one is created, inside the same transaction.
                Me.DBUpdate(Nothing)

                ' Get the next job assignment.
                Dim eList As New FinancialEntityList
                eList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                Ent = eList.Item(0)
                l = New ResidentWorkerJobList
                rwj = New ResidentWorkerJob
                l.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByJobID, Me.JobID, 0)
                ' The first ResidentWorkerJob found for this job is used for the new assignment.
                rwj = l.Item(0)
                NewJA = Ent.CreateJobAssignment(rwj, NewJPG, Me.FacilityID)
                NewJA.DateAssigned = DateOfPromotion.ToShortDateString
                NewJA.Comment = NewMessage
                NewJA.DBNew(Nothing)

                GlobalSettings.Database.CommitTransaction()
            Catch ex As System.Exception
                ' Any failure rolls back both the termination and the new row, and the exception
                ' is rethrown.
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
        Else
            Throw New System.Exception("No paygrade exists for promotion/demotion.")
        End If

        Return NewJA
    End Function

    ''' <summary>
    ''' The later of DateAssigned and the period start.
    ''' </summary>
    Public Function StartDateForPayPeriod(ByVal PayPeriodStartDate As Date) As Date
        If _row.DateAssigned < PayPeriodStartDate Then
            Return PayPeriodStartDate
        Else
            Return _row.DateAssigned
        End If
    End Function

    ''' <summary>
    ''' The earlier of the termination and the period end; an open assignment runs to the period
    ''' end.
    ''' </summary>
    Public Function EndDateForPayPeriod(ByVal PayPeriodEndDate As Date) As Date
        If _row.DateTerminated = #12/30/1899# OrElse _row.DateTerminated > PayPeriodEndDate Then
            Return PayPeriodEndDate
        Else
            Return _row.DateTerminated
        End If
    End Function

    Public Function AssignedDaysInPeriod(ByVal StartDate As Date, ByVal EndDate As Date) As Integer
        Return Me.AssignedDaysInPeriod(StartDate, EndDate, Nothing)
    End Function

    ' Modified 9/1/2009 to accommodate 30-day paydeductions for WV and MD pay methods
    Public Function AssignedDaysInPeriod(ByVal StartDate As Date, ByVal EndDate As Date, ByVal PriorAssignments As JobAssignmentsList) As Integer
        'Day calculations
        Dim StartPeriodStart As Date
        Dim FinishPriorAssignments As New ResidentWorkerJobList
        Dim CurrentAssignmentDays As Integer
        Dim StartPeriodEnd As Date

        StartPeriodStart = StartDate
        StartPeriodEnd = EndDate

        ' The first ResidentWorkerJob for this job decides PreloadDays. When it is False, no days
        ' are counted, so DaysAssigned pay is zero. The lookup runs before the early returns, so
        ' it happens on every call.
        FinishPriorAssignments.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByJobID, JobID, 0)

        ' Zero when the assignment lies wholly outside the period, ends before it starts, or the
        ' period is reversed. An open termination never counts as ending before the period.
        If _row.DateAssigned > StartPeriodEnd OrElse (_row.DateTerminated <> #12/30/1899# AndAlso _row.DateTerminated < StartPeriodStart) Then
            Return 0
        ElseIf _row.DateTerminated <> #12/30/1899# AndAlso _row.DateTerminated < _row.DateAssigned Then
            Return 0
        ElseIf StartPeriodEnd < StartPeriodStart Then
            Return 0
            ' Didn't include a check for ResidentWorkerJob.PreloadDays. This was bad!
        ElseIf FinishPriorAssignments.Item(0).PreloadDays = False Then
            Return 0
        Else
            'start for calculation full period unless assigned more recently
            StartDate = StartDateForPayPeriod(StartPeriodStart)

            'end full period unless prior termination was more recent
            EndDate = EndDateForPayPeriod(StartPeriodEnd)

            ' Both ends count. Example: assigned 3/10, still open, in a 3/1–3/31 period gives 31 -
            ' 10 + 1 = 22 days.
            CurrentAssignmentDays = EndDate.Date.Subtract(StartDate.ToShortDateString).Days + 1

            ' This addition addresses the problem of the pay grades with begin and end dates during the month.
            ' This is important only if both 1) paying by month, and 2) paying based on calendar month

            If GlobalSettings.UserOptions.PayrollMethod("") = Transaction.PayrollType.ByJobAssignmentFixedMonth And PriorAssignments IsNot Nothing Then
                ' Runs only under the fixed-month payroll method and only when a neighbour list is
                ' given. StartDate and EndDate now hold this assignment's clipped range, but the
                ' neighbouring assignments are measured over the whole period, not over that
                ' range.
                Dim PriorDays As Integer
                Dim NextDays As Integer

                ' We don't want to count physical days actually worked where the totals reach 
                ' levels that won't be paid out in the current payroll, the way it worked before 3/2/07.
                ' Example: 10 days in jan, 10 in feb, by movement to 20 days.  In past methods,
                ' 10 days will not be paid, as 30 will only be available as a pay-daily cap.  6 will be paid for by transactiondetail,
                ' but the other four would be cut off.

                ' get the number of days on a prior assignment until the start date of this one.
                PriorDays = GetPriorAssignmentDays(StartPeriodStart, StartPeriodEnd, PriorAssignments)

                ' Also want to count physical days worked after the end of this assignment
                ' This is effectively for taking into account the WV 30-day deduction
                NextDays = GetAfterAssignmentDays(StartPeriodStart, StartPeriodEnd, PriorAssignments)

                ' Caps the combined days at 30 by giving this assignment only what is left.
                ' Example: 12 prior days and 22 current days total 34, so the current count
                ' becomes 22 - 4 = 18.
                If PriorDays + CurrentAssignmentDays > 30 Then
                    CurrentAssignmentDays = CurrentAssignmentDays - ((CurrentAssignmentDays + PriorDays) - 30)
                ElseIf NextDays = 0 AndAlso PriorDays = 0 AndAlso CurrentAssignmentDays < System.DateTime.DaysInMonth(StartDate.Year, StartDate.Month) Then
                    ' Keep the total at 30 if OK
                    ' But only do it if the number of days in the current pay period isn't 30 anyway
                    CurrentAssignmentDays = CurrentAssignmentDays
                ElseIf NextDays = 0 AndAlso System.DateTime.DaysInMonth(EndDate.Year, EndDate.Month) < 30 Then
                    ' We want to do top-up
                    CurrentAssignmentDays = CurrentAssignmentDays + (30 - (PriorDays + CurrentAssignmentDays))
                End If
            End If

        End If

        ' Guards against negative results. Example: 35 prior days and 5 current give 5 - (40 - 30)
        ' = -5, which becomes 0.
        If CurrentAssignmentDays < 0 Then CurrentAssignmentDays = 0
        Return CurrentAssignmentDays

    End Function

    Public Function PayAmount(ByVal PayGrade As JobPayGrade, ByVal PayPeriodStart As Date, ByVal PayPeriodEnd As Date) As Long
        Return Me.PayAmount(PayGrade, PayPeriodStart, PayPeriodEnd, Nothing)
    End Function

    Public Function PayAmount(ByVal PayGrade As JobPayGrade, ByVal PayPeriodStart As Date, ByVal PayPeriodEnd As Date, ByVal PriorAssignments As JobAssignmentsList) As Long
        ' Modified 9/1/2009 with the addition of PriorAssignments parameter
        Dim iReturn As Long

        ' Only the base pay depends on the pay type. The bonus amount, overtime hours and bonus
        ' hours are added after the Select for every type.
        Select Case PayGrade.PayType
            Case JobPayGrade.PayTypes.DaysWorked
                ' Only positive entries pay, so the initial -1 and an entered 0 both pay nothing.
                If UnpaidDaysWorked > 0 Then
                    iReturn = PayGrade.PayRateDaily * UnpaidDaysWorked
                Else
                    iReturn = 0
                End If
            Case JobPayGrade.PayTypes.DaysAssigned
                ' Uses the overload without neighbours, so no 30-day cap or top-up applies here.
                iReturn = PayGrade.PayRateDaily * AssignedDaysInPeriod(PayPeriodStart, PayPeriodEnd)
            Case JobPayGrade.PayTypes.HoursWorked
                '**************************************************************************************************************'
                '2/26/08:
                ' Current bug: When we divide up a JA into 2 due to calendar month changes, we left the OT and bonus amounts in both JA's!
                ' Solution: Create a "StartDateForPayPeriod" property; this will be the FIRST pay period involved in paying the given JA.
                ' Within this routine, pass the StartDateForPayPeriod as the the PayPeriodStartDate.  It will return the actual StartDateForPayPeriod anyway.
                ' Paying by months-assigned is not affected by this change, and academic for Days-worked.
                '**************************************************************************************************************'

                iReturn = MoneyRounding(PayGrade.PayRateHourly * UnpaidHoursWorked)
            Case JobPayGrade.PayTypes.MonthsAssigned
                Dim AdditionalPayrolls As Integer = 0
                Dim CurrentDay As Date

                CurrentDay = StartDateForPayPeriod(PayPeriodStart)
                Dim FinalDay As Date = EndDateForPayPeriod(PayPeriodEnd)

                Dim Done As Boolean
                ' Pay per day is not truely possible PayAmountmonth so first computer pay month
                ' until assignment ends or pay period ends whichever is sooner
                Done = False
                Dim sMonth As Integer
                Dim sDays As Integer
                Dim sDayMonthEnd As Date
                Dim iSpanned As Integer
                iReturn = 0
                Dim DayMonthEnd As Date
                ' Walks one calendar month at a time from the clipped start to the clipped end. A
                ' fully covered month earns the monthly rate; a partial month earns a share by
                ' days. Example at 3100 a month from 1/20 to 3/10: January gives 12/31 of 3100 =
                ' 1200, February in full gives 3100, March gives 10/31 = 1000, for a total of
                ' 5300.
                Do While Not Done
                    ' Find the last day of the month we are working on
                    sMonth = CurrentDay.Month
                    sDays = DateTime.DaysInMonth(CurrentDay.Year, CurrentDay.Month)      'days in the month we are working with
                    sDayMonthEnd = New Date(CurrentDay.Year, sMonth, sDays)     'date of the last day in month we are working on

                    ' Now see when we should stop paying for this month (Pay Period End or Last Day of Month)
                    If sDayMonthEnd < FinalDay Then
                        DayMonthEnd = EndDateForPayPeriod(sDayMonthEnd)                      'Last day to be paid for this month
                    Else
                        DayMonthEnd = FinalDay                                              'Pay period ends during this month (obviously)
                    End If

                    ' Figure the number of days that will actually be paid fully
                    iSpanned = DayMonthEnd.Date.Subtract(CurrentDay.ToShortDateString).Days + 1
                    If iSpanned < 0 Then iSpanned = 0

                    ' If the amount spanned is the full month add the full pay rate per month
                    If iSpanned = sDays Then
                        iReturn = iReturn + PayGrade.PayRateMonthly         ' Add amount for a full month
                    Else
                        ' Otherwise add the prorated days worked
                        iReturn = iReturn + MoneyRounding((iSpanned * PayGrade.PayRateMonthly) / sDays)
                    End If

                    ' If the last day we looked at that should be paid was the end of the month
                    ' get the rest of the pay for the next month
                    ' If we stopped paying before the end of the month we are done

                    If DayMonthEnd < FinalDay Then
                        ' A pass that is not the last always runs to its month end, so adding the
                        ' days just paid lands on the first of the next month.
                        CurrentDay = CurrentDay.AddDays(CDbl(iSpanned))     ' Start on the first day not paid for
                    Else
                        Done = True                                         ' We are done
                    End If
                Loop
            Case JobPayGrade.PayTypes.MonthsOverrideable
                Dim iDaysInPeriod As Integer

                ' changed the number 0 to UnpaidDaysWorked >= 0 or the values can be modified to 0 for terminated employees
                ' and the terminated employee are paid the monthlypay instead of the daily when UnpaidDaysWorked is set to 0.
                If UnpaidDaysWorked >= 0 And UnpaidDaysWorked <> 30 Then
                    iReturn = iReturn + UnpaidDaysWorked * PayGrade.PayRateDaily

                ElseIf UnpaidDaysWorked = 30 Then
                    iReturn = iReturn + PayGrade.PayRateMonthly
                Else
                    iDaysInPeriod = AssignedDaysInPeriod(PayPeriodStart, PayPeriodEnd, PriorAssignments)
                    ' Exactly 30 assigned days, including a short month topped up by
                    ' AssignedDaysInPeriod, earns the monthly rate instead of 30 daily rates.
                    If iDaysInPeriod = 30 Then
                        iReturn = iReturn + PayGrade.PayRateMonthly
                    Else
                        iReturn = iReturn + iDaysInPeriod * PayGrade.PayRateDaily
                    End If
                End If
        End Select

        ' Add bonuses as straight $ amounts
        iReturn = iReturn + UnpaidBonusAmount

        ' Add OT for hours, bonuses, etc.
        iReturn = iReturn + MoneyRounding((UnpaidOTHoursWorked * PayGrade.PayRateOvertimeHourly))

        ' Add out bonus for hours
        iReturn = iReturn + MoneyRounding((UnpaidBonusHoursWorked * PayGrade.PayRateBonusHourly))

        PayAmount = iReturn
    End Function


    ''' <summary>
    ''' Sums the days within StartDate–EndDate of this entity's assignments that come before this
    ''' one by DateAssigned, stopping when it reaches this assignment. If this assignment is not in
    ''' the list, every one is counted. Neighbours are counted with the two-argument
    ''' AssignedDaysInPeriod, so the cap and top-up never nest. The list's filter is replaced and
    ''' then removed.
    ''' </summary>
    Public Function GetPriorAssignmentDays(ByVal StartDate As Date, ByVal EndDate As Date, ByVal PriorAssignments As JobAssignmentsList)
        Dim DaysWithPriorAssignment As Integer
        Dim PayGrades As New JobPayGradesList
        Dim SkipAssignment As Boolean = False
        PriorAssignments.ActivateFilter("EntityID = " & Me.EntityID, "DateAssigned ASC", DataViewRowState.CurrentRows)

        ' We need to count the days until the start of this assignment
        For Each ja As JobAssignment In PriorAssignments
            SkipAssignment = False
            If ja.JobAssignmentID = Me.JobAssignmentID Then Exit For
            ' Under the WV deduction format, only MonthsOverrideable grades with a non-zero
            ' monthly or daily rate count. Each assignment costs one grade lookup.
            If GlobalSettings.UserOptions.PayrollDeductionFormat("") = FinancialEntity.PayrollDeductionFormat.WV Then
                ' WV paygrade change
                ' Skip checking prior assignments with a 0-0 Overridable payrate
                PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.PayGradeId, ja.JobPayGradeID)
                If PayGrades.Item(0).PayType <> JobPayGrade.PayTypes.MonthsOverrideable Or (PayGrades.Item(0).PayRateMonthly = 0 And PayGrades.Item(0).PayRateDaily = 0) Then
                    ' This is a statement to skip the TOP-UP calculation for a prior Months Overridable job
                    SkipAssignment = True
                End If
            End If
            If Not SkipAssignment Then
                DaysWithPriorAssignment = DaysWithPriorAssignment + ja.AssignedDaysInPeriod(StartDate, EndDate)
            End If
        Next

        PriorAssignments.DeactivateFilter()

        Return DaysWithPriorAssignment
    End Function

    ' Modified 9/1/2009 by adding this function
    ''' <summary>
    ''' This function acts the opposite of GetPriorAssignmentDays, and adds in the assignments
    ''' that will (or might) occur after this one. Necessary for WV 30-day deduction logic.
    ''' </summary>
    Public Function GetAfterAssignmentDays(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Assignments As JobAssignmentsList)
        Dim DaysWithAfterAssignment As Integer
        Dim PayGrades As New JobPayGradesList
        Dim SkipAssignment As Boolean = False
        ' Sorted descending, so the assignments counted before this one is reached are those
        ' assigned after it.
        Assignments.ActivateFilter("EntityID = " & Me.EntityID, "DateAssigned DESC", DataViewRowState.CurrentRows)

        ' We need to count the days after the end of this assignment
        For Each ja As JobAssignment In Assignments
            SkipAssignment = False
            ' If we have reached this assignment, we're done
            If ja.JobAssignmentID = Me.JobAssignmentID Then Exit For

            If GlobalSettings.UserOptions.PayrollDeductionFormat("") = FinancialEntity.PayrollDeductionFormat.WV Then
                ' Skip checking prior assignments with a 0-0 Overridable payrate
                PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.PayGradeId, ja.JobPayGradeID)
                If PayGrades.Item(0).PayType <> JobPayGrade.PayTypes.MonthsOverrideable Or (PayGrades.Item(0).PayRateMonthly = 0 And PayGrades.Item(0).PayRateDaily = 0) Then
                    ' This is a statement to skip the TOP-UP calculation for a prior Months Overridable job
                    SkipAssignment = True
                End If
            End If
            If Not SkipAssignment Then
                DaysWithAfterAssignment = DaysWithAfterAssignment + ja.AssignedDaysInPeriod(StartDate, EndDate)
            End If
        Next

        Assignments.DeactivateFilter()

        Return DaysWithAfterAssignment
    End Function

    ''' <summary>
    ''' Decides whether this new assignment may coexist with OldJobAssignment. A different pay
    ''' grade, or this assignment being deleted, always passes.
    ''' </summary>
    Public Function CanCreateAssignment(ByVal OldJobAssignment As JobAssignment) As Boolean
        ' returns true if this is an allowed job assignment.
        ' false otherwise.
        ' Modified 9/1/2009 by adding code to this function

        Dim ReturnResult As Boolean = False

        ' If this is the same paygrade, we don't want to make any new assignments!
        ' But first, same as before, we do check to see if the prior assignment has been deleted - we want to 
        ' retain this if the date comparisons don't get all funky in this function
        If OldJobAssignment.JobPayGradeID = _row.JobPayGradeID AndAlso _
            Not Me.IsDeleted Then

            ' If the old assignment is still active, no new ones can be created.
            If OldJobAssignment.DateTerminated = #12/30/1899# Then 'Since we cannot have two assignments active at once for an older date, we exit with true/false.
                ' Against an open old assignment, an open new one is refused. A terminated new one
                ' passes only if it starts and ends strictly before the old start.
                If Me.DateTerminated = #12/30/1899# Then
                    EventLogEntry(Me.GetType(), "failed check 1", EventLogType.Error)
                    Return False
                End If
                ' One exemption from the above rule: it IS possible to create next assignments back in time.
                ' That is, if the new assignment has already been terminated and is in the past, then it is 
                If Me.DateTerminated <> #12/30/1899# Then
                    If Me.DateAssigned < OldJobAssignment.DateAssigned Then
                        If Me.DateTerminated < OldJobAssignment.DateAssigned Then
                            ReturnResult = True
                            EventLogEntry(Me.GetType(), "passed check 2", EventLogType.Information)
                        End If
                    End If
                End If
            Else ' This is when the OldJobAssignment HAS been terminated and we must compare date ranges
                ' First consider assignments that have both start and stop dates prior to this assignment.
                If Me.DateTerminated <> #12/30/1899# AndAlso _
                    (Not (Me.DateAssigned > OldJobAssignment.DateAssigned OrElse Me.DateTerminated > OldJobAssignment.DateAssigned) OrElse _
                    (Me.DateAssigned >= OldJobAssignment.DateTerminated AndAlso Not Me.DateTerminated < OldJobAssignment.DateAssigned)) Then
                    ' Passes a terminated new assignment that ends on or before the old start, or
                    ' that starts on or after the old termination. Example: with the old
                    ' assignment 1/1–1/31, a new 1/31–2/10 passes here, but the same start left
                    ' open does not.
                    ReturnResult = True
                    EventLogEntry(Me.GetType(), "Passed check 3", EventLogType.Information)
                End If

                ' Then take assignments that have only starting dates prior to this one
                If Me.DateAssigned > OldJobAssignment.DateTerminated Then
                    ' Passes a new assignment, open or not, that starts strictly after the old
                    ' termination.
                    ReturnResult = True
                    EventLogEntry(Me.GetType(), "Passed check 4", EventLogType.Information)
                End If
            End If 'Old job assignment is terminated or not

        Else ' This is when different pay grades are being compared
            Return True
        End If 'Same paygrade or not

        Return ReturnResult

    End Function

    Protected Overrides Sub DBNewPrep()
        'Since most jobs are assigned at the time of intake, AJ's can be assigned with a new hire.  
        'Therefore at the time of intake we do not want to assonciate the intake time with the Intake assignment.
    End Sub

    Protected Overrides Function DBUpdatePrep()
        ' Don't let us change important fields if it causes an inconsistency in the actual payrolls
        ' that have been run.

        Dim TransLst As TransactionList
        Dim TransDetLst As TransactionDetailList

        LoadPayrollsAndDetails(TransLst, TransDetLst)

        ' Once any non-void payroll detail exists, JobID, JobPayGradeID, EntityID and IsDeleted
        ' cannot change. That includes the IsDeleted change made by DeleteJobAssignment and by a
        ' same-day PromoteDemote.
        If TransDetLst.Count > 0 AndAlso _
            (IsFieldModified("JobID") _
            Or IsFieldModified("JobPayGradeID") _
            Or IsFieldModified("EntityID") _
            Or IsFieldModified("IsDeleted")) Then _
            Throw New Exception("There are payrolls that have been run for this job assignment.  It may not be modified this way unless the payrolls are voided first.")

    End Function

    Public Sub LoadPayrollsAndDetails(ByRef Payrolls As TransactionList, ByRef PayrollDetails As TransactionDetailList)

        Dim IDStr As String
        Payrolls = New TransactionList
        PayrollDetails = New TransactionDetailList
        'All payrolls (that are final and not voids) that have been run for this assignment
        '(a complete list of transactiondetails if needed can be found using "BuildTransactionIDList" on the TransactionList)
        IDStr = "( " & Me.JobAssignmentID.ToString & " )"
        Payrolls.DBFind(True, TransactionList.DBFindEnum.PayrollsNoVoidsByJobAssignmentList, IDStr)
        IDStr = Payrolls.BuildTransactionIDList
        PayrollDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionIDList, IDStr)
    End Sub
    Function Terminate()
        Return Terminate(#12/30/1899#)
    End Function
    ''' <summary>
    ''' Marks the row inactive and records the user. The termination date only ever moves earlier,
    ''' and never before DateAssigned. Example: assigned 5/10 and terminated as of 5/1 stores 5/10;
    ''' an existing 6/1 end stays 6/1 under a 6/20 override. The sentinel overload means today.
    ''' </summary>
    Function Terminate(ByVal OverrideDate As Date)
        Dim TerminationDate As Date = DateToday()
        If OverrideDate > #12/30/1899# Then TerminationDate = OverrideDate
        Me._row.IsActive = False
        If Me._row.DateTerminated > TerminationDate OrElse Me._row.DateTerminated = #12/30/1899# Then
            If TerminationDate < Me._row.DateAssigned Then
                Me._row.DateTerminated = Me._row.DateAssigned
            Else
                Me._row.DateTerminated = TerminationDate.ToShortDateString
            End If
        End If
        Me._row.TerminateUserID = GlobalSettings.CurrentUser.UserID
    End Function

    ''' <summary>
    ''' An active assignment is terminated as well, so the row is inactive after this call.
    ''' </summary>
    Public Function DeleteJobAssignment()
        Me._row.IsDeleted = True
        Me._row.DeleteUserID = GlobalSettings.CurrentUser.UserID
        Me._row.DateDeleted = Now.ToShortDateString

        If _row.IsActive = True Then
            Terminate()
        End If
    End Function
#End Region

End Class
