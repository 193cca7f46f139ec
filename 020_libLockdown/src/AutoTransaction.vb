' Wraps one row of the typed auto-transactions table and turns its settings (start and end dates,
' period type, proration, bill day and processing method) into an installment schedule, then into
' bills, waivers, extra payments and refunds. GetInstallmentSchedule is the core: IsDue,
' GetTotalAmount, ProcessInstallments and CalculateRefundAmount all walk the list it builds, and
' each installment counts as processed once DateLastApplied reaches its due date.
' ProcessInstallments bills each due, unprocessed installment to the resident in EntityID, payable
' to the fund in SecEntityID, then moves DateLastApplied, DateNextDue and IsActive and saves the
' row. It runs from DBNewPost. Every method that writes money joins a database transaction and
' rolls back and rethrows on failure. A row must exist, through NewData or the row constructor,
' before any property is used, because the properties read and write _row directly.
Imports clDatabase

Public Class AutoTransaction
    Inherits TableBase

    ''' <summary>
    ''' Stored in the row as its integer value (Daily 0, Weekly 1, Monthly 2, BiWeekly 3), so
    ''' reordering or inserting members changes the meaning of rows already saved.
    ''' </summary>
    Public Enum PeriodTypeEnum
        Daily
        Weekly
        Monthly
        BiWeekly
    End Enum

    ''' <summary>
    ''' ByEndDate schedules installments up to DateEnd; ByTotalAmount schedules them until
    ''' TotalAmount is collected, and RecalculateEndDate derives the end date from what remains.
    ''' Stored as an integer through CInt.
    ''' </summary>
    Public Enum ProcessingMethods
        ByEndDate
        ByTotalAmount
    End Enum

    ''' <summary>
    ''' Sentinel meaning "never applied" for DateLastApplied and DateNextDue; RecalculateEndDate
    ''' compares against it and DisplayDateLastApplied compares against the same date written as a
    ''' string, so the two must stay equal.
    ''' </summary>
    Private Const DefaultDate As Date = #1/1/1990#

    ''' <summary>
    ''' The row every property reads and writes; each constructor also copies it into _Baserow so
    ''' the base-class field refers to the same row.
    ''' </summary>
    Protected _row As dsAutoTransactions.AutoTransactionsRow

    ''' <summary>
    ''' Creates a private dataset so the new row has a table to live in; NewPrep and NewPost bracket
    ''' the setup as they do in every constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        NewPrep()
        'Add a row to the table. This should always be done before
        'setting other values.
        Dim ds As New dsAutoTransactions
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps an existing row as it is, with no defaults applied, so a row loaded from the database
    ''' keeps its stored values.
    ''' </summary>
    Public Sub New(ByRef row As dsAutoTransactions.AutoTransactionsRow)
        MyBase.New()
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    ''' <summary>
    ''' Adds a default row to a dataset the caller owns, so several auto transactions can share one
    ''' table and be saved together.
    ''' </summary>
    Public Sub New(ByRef ds As dsAutoTransactions)
        MyBase.New()
        NewPrep()
        'Add a row to the table. This should always be done before
        'setting other values.
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Fills every column before the row is added to the table. These defaults do not pass
    ''' Validate, since EntityID 0 and Amount 0 are rejected, so callers must set both before
    ''' saving.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsAutoTransactions)
        _row = ds.AutoTransactions.NewAutoTransactionsRow
        _Baserow = _row
        _row.EntityID = 0
        _row.IsActive = True
        _row.DateAssigned = DateToday()
        _row.DateStart = DateToday()
        _row.DateEnd = DateToday()
        ' With the sentinel in place, GetInstallmentSchedule marks no installment dated after 1990
        ' as processed, so a new row starts with nothing applied.
        _row.DateLastApplied = DefaultDate
        _row.Type = Transaction.TransactionType.Bill
        _row.PeriodType = PeriodTypeEnum.Weekly
        ' Zero is Sunday when read as DayOfWeek; for monthly rows the same column holds the bill
        ' day of the month through MonthlyBillDay.
        _row.WeekStart = 0
        _row.Comment = ""
        _row.UserID = Globals.GlobalSettings.CurrentUser.UserID
        _row.LastUpdateUserID = _row.UserID
        _row.Amount = 0
        _row.IsProrated = True
        _row.SecEntityID = 0
        _row.DateNextDue = DefaultDate
        _row.FacilityID = 0
        _row.IsRefunded = False
        _row.TagID = 0
        ' Uses 1900 rather than DefaultDate, so "never disabled" and "never applied" are told
        ' apart by different dates.
        _row.DateDisabled = New Date(1900, 1, 1)
        _row.TotalAmount = 0
        _row.ProcessingMethod = ProcessingMethods.ByEndDate
        _row.RestrictionID = 0
        ' Number of weeks in one weekly period; the PeriodType setter raises it to 2 for BiWeekly.
        _row.PeriodLength = 1
        _row.CollectionAmountThreshold = 0
        _row.FixedRateDays = 0

        ' The row joins the table only after all defaults are set, so it enters the table fully
        ' populated.
        ds.AutoTransactions.AddAutoTransactionsRow(_row)
    End Sub

    Public ReadOnly Property AutoTransactionID() As Long 'readonly
        Get
            Return _row.AutoTransactionID
        End Get
    End Property
    Public Property EntityID() As Long
        Get
            Return _row.EntityID
        End Get
        Set(ByVal value As Long)
            ' Zero is accepted here and means "not set"; Validate rejects anything below 1 when
            ' the row is saved.
            If value < 0 Then Throw New ArgumentException("EntityID cannot be negative.")
            _row.EntityID = value
        End Set
    End Property
    Public Property SecEntityID() As Long
        Get
            Return _row.SecEntityID
        End Get
        Set(ByVal value As Long)
            If value < 0 Then Throw New ArgumentException("SecEntityID cannot be negative.")
            _row.SecEntityID = value
        End Set
    End Property
    Public Property IsProrated() As Boolean
        Get
            Return _row.IsProrated
        End Get
        Set(ByVal value As Boolean)
            _row.IsProrated = value
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal value As Boolean)
            ' DateDisabled is stamped only on a true-to-false change. Setting False again keeps
            ' the earlier stamp, and turning the row back on does not clear it.
            If _row.IsActive = True And value = False Then
                'Resident is being deactivated
                _row.DateDisabled = DateNow()
            End If
            _row.IsActive = value
        End Set
    End Property
    ''' <summary>
    ''' This field tracks the most recent date an auto transaction was disabled.
    ''' The intent is to disable reports from pulling transactions that would have
    ''' happened after the auto transaction was disabled.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateDisabled() As DateTime
        Get
            Return _row.DateDisabled
        End Get
        Set(ByVal value As DateTime)
            _row.DateDisabled = value
        End Set
    End Property
    Public Property DateAssigned() As DateTime
        Get
            Return _row.DateAssigned
        End Get
        Set(ByVal value As DateTime)
            _row.DateAssigned = value
        End Set
    End Property
    Public Property DateStart() As DateTime
        Get
            Return _row.DateStart
        End Get
        Set(ByVal value As DateTime)
            _row.DateStart = value
        End Set
    End Property
    Public Property DateEnd() As DateTime
        Get
            Return _row.DateEnd
        End Get
        Set(ByVal value As DateTime)
            _row.DateEnd = value
        End Set
    End Property
    Public Property IsRefunded() As Boolean
        Get
            Return _row.IsRefunded
        End Get
        Set(ByVal value As Boolean)
            _row.IsRefunded = value
        End Set
    End Property

    Public Property DateLastApplied() As DateTime
        Get
            Return _row.DateLastApplied
        End Get
        Set(ByVal value As DateTime)
            _row.DateLastApplied = value
        End Set
    End Property
    Public ReadOnly Property DisplayDateLastApplied() As String
        Get
            ' Strictly greater, so the 1/1/1990 sentinel and any earlier date both show as
            ' "Never".
            If _row.DateLastApplied > CDate("1/1/1990") Then
                Return _row.DateLastApplied.ToShortDateString
            Else
                Return "Never"
            End If
        End Get
    End Property
    ''' <summary>
    ''' This date is annoying, but we are liable within the system to lose the information
    ''' as to what day of the month a bill is supposed to post.  This is therefore used
    ''' to store the day of the month payments are to be processed.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DateNextDue() As DateTime
        Get
            Return _row.DateNextDue
        End Get
        Set(ByVal value As DateTime)
            _row.DateNextDue = value
        End Set
    End Property

    Public Property Type() As Transaction.TransactionType
        Get
            Return CType(_row.Type, Transaction.TransactionType)
        End Get
        Set(ByVal value As Transaction.TransactionType)
            _row.Type = value
        End Set
    End Property

    ''' <summary>
    ''' The period type describes how often an auto transaction happens.
    ''' Monthly auto transactions happen on a day of the month.
    ''' Weekly auto transactions happen on the same weekday each week.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodType() As PeriodTypeEnum
        Get
            Return CType(_row.PeriodType, PeriodTypeEnum)
        End Get
        Set(ByVal value As PeriodTypeEnum)
            ' Choosing BiWeekly forces PeriodLength to 2, but choosing another type afterwards
            ' leaves PeriodLength as it was, so a later switch to Weekly keeps two-week periods
            ' unless PeriodLength is set too.
            _row.PeriodType = CType(value, Integer)
            If _row.PeriodType = PeriodTypeEnum.BiWeekly Then
                _row.PeriodLength = 2
            End If
        End Set
    End Property
    Public ReadOnly Property DisplayPeriodType() As String
        Get
            ' The Case Else branch covers integers stored in the row that match no enum member.
            Select Case PeriodType
                Case Is = PeriodTypeEnum.Daily
                    Return "Daily"
                Case Is = PeriodTypeEnum.Weekly
                    Return "Weekly"
                Case Is = PeriodTypeEnum.Monthly
                    Return "Monthly"
                Case Is = PeriodTypeEnum.BiWeekly
                    Return "BiWeekly"
                Case Else
                    Return "UNKNOWN"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The day of the week on which an auto transaction bill is due.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WeekStart() As DayOfWeek
        Get
            ' Holds a weekday 0–6 for weekly and biweekly rows; MonthlyBillDay reuses the same
            ' column for a day of the month 1–31.
            Return CType(_row.WeekStart, DayOfWeek)
        End Get
        Set(ByVal value As DayOfWeek)
            _row.WeekStart = value
        End Set
    End Property
    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal value As String)
            ' Cut to the Comment column's maximum length rather than failing on long text.
            _row.Comment = TruncateStringForDB(_row, "Comment", value, False)
        End Set
    End Property
    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal value As Integer)
            _row.UserID = value
        End Set
    End Property
    Public Property LastUpdateUserID() As Integer
        Get
            Return _row.LastUpdateUserID
        End Get
        Set(ByVal value As Integer)
            _row.LastUpdateUserID = value
        End Set
    End Property
    Public Property Amount() As Integer
        Get
            Return _row.Amount
        End Get
        Set(ByVal value As Integer)
            ' Zero and negatives throw, although NewData writes 0 straight to the row, so the
            ' getter returns 0 until a caller sets a real amount. Amounts are whole integers, and
            ' the waiver check counts them as cents.
            If value > 0 Then
                _row.Amount = value
            Else
                Throw New ArgumentException("Amount must be greater than zero.")
            End If
        End Set
    End Property
    Public Property TagID() As Integer
        Get
            Return _row.TagID
        End Get
        Set(ByVal value As Integer)
            _row.TagID = value
        End Set
    End Property
    Public ReadOnly Property DisplayAmount() As String
        Get
            Return MoneyFormat(Amount)
        End Get
    End Property
    Public Property FacilityID() As Integer
        Get
            Return _row.FacilityID
        End Get
        Set(ByVal value As Integer)
            _row.FacilityID = value
        End Set
    End Property
    'I apologize for this code style
    Public ReadOnly Property IsDue() As Boolean
        Get
            ' Finds the first installment whose due date is before the current moment and which
            ' DateLastApplied has not yet covered. An inactive row never gets a schedule built, so
            ' it is never due.
            Dim NextDueInstallment As AutoTransactionInstallment
            If IsActive Then
                For Each Installment As AutoTransactionInstallment In GetInstallmentSchedule()
                    If DateNow() > Installment.DueDate AndAlso Not Installment.IsProcessed Then
                        NextDueInstallment = Installment
                        Exit For
                    End If
                Next
            End If
            ' Nothing is set only when no overdue, unprocessed installment was found, or when the
            ' row is inactive.
            If (NextDueInstallment Is Nothing) Then Return False
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Read only under the ByTotalAmount method, as the cap on everything billed.
    ''' </summary>
    Public Property TotalAmount As Integer
        Get
            Return _row.TotalAmount
        End Get
        Set(value As Integer)
            _row.TotalAmount = value
        End Set
    End Property
    Public Property ProcessingMethod As ProcessingMethods
        Get
            Return CType(_row.ProcessingMethod, ProcessingMethods)
        End Get
        Set(value As ProcessingMethods)
            _row.ProcessingMethod = CInt(value)
        End Set
    End Property
    Public Property RestrictionID As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(value As Integer)
            _row.RestrictionID = value
        End Set
    End Property

    Public Property PeriodLength() As Integer
        Get
            Return _row.PeriodLength
        End Get
        Set(value As Integer)
            _row.PeriodLength = value
        End Set
    End Property
    Public Property CollectionAmountThreshold() As Integer
        Get
            Return _row.CollectionAmountThreshold
        End Get
        Set(value As Integer)
            _row.CollectionAmountThreshold = value
        End Set
    End Property
    Public Property FixedRateDays() As Integer
        Get
            Return _row.FixedRateDays
        End Get
        Set(value As Integer)
            ' The column is a Byte, so CType throws an OverflowException for values outside 0–255.
            _row.FixedRateDays = CType(value, Byte)
        End Set
    End Property
    Public Property MonthlyBillDay() As Integer
        Get
            ' A non-prorated monthly row with no bill day stored bills on the start date's day.
            ' For example, a start of 15 March with WeekStart 0 gives 15. Every other case returns
            ' WeekStart as stored, and for a prorated row with WeekStart 0 that is 0, which the
            ' schedule treats as "no bill day".
            If (_row.PeriodType = AutoTransaction.PeriodTypeEnum.Monthly AndAlso _row.WeekStart = 0 AndAlso Not _row.IsProrated()) Then
                Return _row.DateStart.Day
            Else
                Return _row.WeekStart
            End If
        End Get
        Set(value As Integer)
            ' Values outside 1–31 are dropped without error and the previous bill day stays in
            ' place.
            If (value >= 1 AndAlso value <= 31 AndAlso Not IsNothing(value)) Then
                _row.WeekStart = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Enforces the minimum a row needs before it is saved; each rule throws ArgumentException with
    ''' its own message, and the first failure stops the rest.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.EntityID < 1 Then Throw New ArgumentException("EntityID must be specified.")
        If _row.UserID < 1 Then Throw New ArgumentException("UserID must be specified.")
        If _row.LastUpdateUserID < 1 Then Throw New ArgumentException("LastUpdateUserID must be specified.")
        If _row.Amount <= 0 Then Throw New ArgumentException("Amount must be greater than zero.")
        If _row.TagID < 0 Then Throw New ArgumentException("TagID must be greater than zero")
        'Weekstart only matters for proration
        If _row.WeekStart <= 0 AndAlso _row.PeriodType = PeriodTypeEnum.Monthly AndAlso _row.IsProrated() = True Then
            Throw New ArgumentException("WeekStart must be greater than zero")
        End If
    End Sub
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' Saves through the adapter held in the global database settings rather than one owned by
        ' this object.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.AutoTransactions.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Appends to Message rather than replacing it, so a non-bill type under ByTotalAmount reports
    ''' both problems together.
    ''' </summary>
    Public Function ValidateTypeForWaiver(ByRef Message As String) As Boolean
        'Only bills are supported by auto transaction waivers
        Dim validated As Boolean = False
        Select Case Type
            Case Transaction.TransactionType.Bill
                validated = True
            Case Else
                validated = False
                Message &= "Unsupported transaction type. " & vbNewLine
        End Select

        If ProcessingMethod = ProcessingMethods.ByTotalAmount Then
            validated = False
            Message &= "Total Amount processing method is not supported"
        End If

        Return validated

    End Function
    Public Function ValidateUserSecurityForWaiver(ByVal User As User, ByRef Message As String) As Boolean
        Dim ValidatedUser As Boolean = True
        ' Checks the general waiver permission first and keeps going, so one call can report both
        ' missing permissions.
        If Not User.IsAllowed(libLockdown.User.UserAccessFlag.AutoTransactionWaivers) Then
            ValidatedUser = False
            Message = Message & "User does not have Auto Transaction Wavier permissions" & vbNewLine
        End If

        'Check security on the fund associated with this auto transaction
        Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(SecEntityID)
        ' When SecEntityID matches no site fund, no fund permission is checked and only the
        ' general flag decides.
        If Not (Fund Is Nothing) Then
            If Not User.IsAllowed(Fund) Then
                ValidatedUser = False
                Message = Message & "User does not have permissions to access the """ & Fund.Name & """ fund"
            End If
        End If

        Return ValidatedUser

    End Function
    ''' <summary>
    ''' Unlike the other two checks, this one overwrites Message. The Amount parameter hides the
    ''' Amount property inside this method.
    ''' </summary>
    Public Function ValidateWaiveAmount(ByVal Amount As Integer, ByRef Message As String) As Boolean
        Dim ValidatedAmount As Boolean = True

        If Amount <= 0 Then
            Message = "Waive amount must be greater than zero" & vbNewLine
            ValidatedAmount = False
        Else
            'Calculate the max number of cents that can be waived.
            Dim AmtDue = GetAmountRemaining()
            Dim AmtPaid As Integer = GetPreviousInstallmentTotal()

            'Next, we need to subtract out any remaining waivers that are not completely cleared
            Dim ExtraWaivers As New TransactionList
            ExtraWaivers.DBFind(True, TransactionList.DBFindEnum.ActiveWaiversByAutoTransId, AutoTransactionID)
            Dim AmtWaived = ExtraWaivers.TotalWriteAmount
            ' GetAmountRemaining already subtracts the bills, so adding AmtPaid back leaves the
            ' scheduled total minus active waivers. For example, a total of 1000 with 300 already
            ' waived allows at most 700, whatever has been billed.
            AmtDue = AmtDue + AmtPaid - AmtWaived

            If (AmtDue < Amount) Then
                ' A remainder of exactly zero gets its own message; a negative remainder, from
                ' waivers larger than the total, falls to the general message.
                If (AmtDue = 0) Then
                    Message = "This auto transaction has already been fully waived."
                Else
                    Message = "The amount remaining on this payment is " & MoneyFormat(AmtDue) & ".  You must waive that amount or less." & vbNewLine
                End If
                ValidatedAmount = False
            End If
        End If

        Return ValidatedAmount

    End Function

    ''' <summary>
    ''' Waive a single autotransaction payment.
    ''' </summary>
    ''' <param name="Database"></param>
    ''' <param name="Amount"></param>
    ''' <param name="Comment"></param>
    ''' <param name="DateWritten"></param>
    ''' <param name="DatePosted"></param>
    ''' <param name="GuidRef"></param>
    ''' <returns>
    ''' A single transactionId for the waiver.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function CreateWaiver(Database As clDatabase.Database, ParentTransID As Integer, Amount As Integer, Comment As String, DateWritten As DateTime, DatePosted As DateTime, GuidRef As String) As Integer

        'Validate the input, if fail throw exception
        Dim ValidateMessage As String = String.Empty

        'Verify type is supported
        If Not ValidateTypeForWaiver(ValidateMessage) Then Throw New Exception(ValidateMessage)

        ' The message is cleared between checks so each exception carries only the text of the
        ' check that failed.
        ValidateMessage = String.Empty
        If Not ValidateUserSecurityForWaiver(Globals.GlobalSettings.CurrentUser, ValidateMessage) Then Throw New Exception(ValidateMessage)

        ValidateMessage = String.Empty
        If Not ValidateWaiveAmount(Amount, ValidateMessage) Then Throw New Exception(ValidateMessage)

        ' Built fully in memory before the database transaction starts, so a validation failure
        ' leaves nothing to roll back.
        Dim Waiver As New Transaction
        Waiver.Type = Transaction.TransactionType.AutoTransactionWaiver
        Waiver.DateWritten = DateWritten
        Waiver.DatePosted = DatePosted
        Waiver.WriteAmount = Amount
        Waiver.ClrAmount = 0
        Waiver.AutoTransactionID = AutoTransactionID

        Waiver.CommentOrig = Comment
        Waiver.ParentTransactionID = ParentTransID


        Waiver.Tag = TagID
        ' A null or empty reference leaves the waiver's GUIDReference untouched.
        If Not (GuidRef Is Nothing) AndAlso GuidRef.Length > 0 Then Waiver.GUIDReference = GuidRef


        ' The sides are swapped compared with the auto transaction: the fund becomes the primary
        ' entity and the resident the secondary.
        Waiver.PrimaryEntityID = SecEntityID
        Waiver.SecEntityID = EntityID
        Waiver.IsPosted = True

        Try

            ' Creating, posting and applying the waiver share one database transaction, so a
            ' failure in any step undoes the others; Throw rethrows the original exception.
            Database.JoinTransaction()
            Waiver.DBNew()
            Waiver.Post(True)
            Waiver.ProcessAutoTransWaiver(Database)

            Database.CommitTransaction()

        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try

        ' Read after commit, so the returned ID is the one DBNew assigned.
        Return Waiver.TransactionID

    End Function

    Function GetAmountRemainingOnDate(ByVal TransDate As DateTime) As Integer
        ' Sums the unpaid bills for this auto transaction dated from 1900 up to TransDate.
        Dim Amount = TransactionList.DBSum(TransactionList.DBSumEnum.UnpaidAutoTransID, AutoTransactionID, 0, 0, New DateTime(1900, 1, 1), TransDate)
        ' Only when nothing is unpaid does it fall back to the scheduled total minus all bills up
        ' to that date. For example, a total of 1000 with 600 billed and all paid returns 400.
        If Amount = 0 Then
            Amount = TransactionList.DBSum(TransactionList.DBSumEnum.AutoTransID, AutoTransactionID, 0, 0, New DateTime(1900, 1, 1), TransDate)
            Return GetTotalAmount() - Amount
        End If

        Return Amount

    End Function

    Function GetAmountRemaining() As Integer

        ' Voided bills are left out of the subtraction. For non-bill types the previous total is
        ' 0, so the whole total counts as remaining.
        Return GetTotalAmount() - GetPreviousInstallmentTotal()

    End Function

    Function GetTotalAmount() As Integer

        ' ByEndDate adds up the installment amounts in the schedule; ByTotalAmount uses the fixed
        ' cap. Any other stored value reaches End Function and returns 0.
        Select Case ProcessingMethod
            Case ProcessingMethods.ByEndDate
                Dim total As Integer
                Dim Installments As ArrayList = GetInstallmentSchedule()
                For Each Installment As AutoTransactionInstallment In Installments
                    total += Installment.Amount
                Next
                Return total
            Case ProcessingMethods.ByTotalAmount
                Return TotalAmount
        End Select

    End Function

    Public Function GetPreviousInstallmentTotal() As Integer
        Dim prevAmount As Integer = 0
        Dim Bills As New TransactionList

        Select Case Type
            Case Transaction.TransactionType.Bill

                ' The Long ID is tested as a Boolean, so an ID of zero skips the lookup and the
                ' result is 0.
                If (Me.AutoTransactionID) Then
                    Bills.DBFind(True, TransactionList.DBFindEnum.BillsByAutoTransactionID, Me.AutoTransactionID)
                    For Each bill As Transaction In Bills
                        'Ignore voided trans
                        If (Not bill.IsVoided) Then prevAmount += bill.WriteAmount()
                    Next
                End If
        End Select

        Return prevAmount
    End Function

    ''' <summary>
    ''' Under ByEndDate the stored DateEnd comes back unchanged; this method only derives a date
    ''' under ByTotalAmount.
    ''' </summary>
    Public Function RecalculateEndDate() As DateTime

        Select Case Me.ProcessingMethod
            Case ProcessingMethods.ByEndDate
                Return Me.DateEnd

            Case ProcessingMethods.ByTotalAmount
                'Now find the amount remaining
                Dim Remaining As Integer = GetAmountRemaining()

                'Calculate the # of installment periods
                Dim Periods = CInt(Math.Ceiling(Remaining / Me.Amount))

                'Determine where to start calculating the end. If there have been
                '  installments, start from the last datelastapplid.  
                '  If no installments, start with the startDate, and just -1 the
                '  known Periods produced from calculate method.
                Dim startDate As System.DateTime
                ' Always steps in whole months, whatever the period type. Without a prior
                ' installment, the first one falls on DateStart itself, which is why one period is
                ' dropped: 3 periods from a 1 March start end on 1 May.
                If Me.DateLastApplied > DefaultDate Then
                    startDate = Me.DateLastApplied
                Else
                    startDate = Me.DateStart
                    Periods = Periods - 1
                End If

                'Now calculate end date - idate.
                Try
                    ' AddMonths throws past year 9999, and the catch turns that into the 9999
                    ' sentinel used elsewhere in the schedule.
                    Return startDate.AddMonths(Periods)
                Catch ex As Exception
                    Return #12/31/9999#
                End Try

        End Select


    End Function

    ''' <summary>
    ''' Only saved, active bill rows under ByTotalAmount with a positive amount get past the checks.
    ''' No As clause is given, so the result is an Object holding the ID that BillInternal returned.
    ''' </summary>
    Function MakeExtraPayment(ByVal ParentTrans As Transaction, ByVal Amount As Integer, ByVal GuidReference As String)
        Dim so As Integer
        Select Case Type
            Case Transaction.TransactionType.Bill
                Dim newbills As New FinancialEntityList
                Dim resident As New FinancialEntityList
                If (Me.IsNew) Then Throw New Exception("You must save the auto transaction before attempting extra payments")
                If (Me.IsActive = False) Then Throw New Exception("Cannot make payments on a disabled transaction")
                If (Amount <= 0) Then Throw New ArgumentException("Amount must be greater than zero")
                If (ProcessingMethod = ProcessingMethods.ByEndDate) Then Throw New Exception("Cannot make extra payments on scheduled bills that are processed by end date.")
                resident.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                Dim res As FinancialEntity = resident(0)
                ' The payment may not exceed the resident's primary account balance.
                If Amount > res.GetPrimaryAccountBalance() Then
                    Throw New ArgumentException("Amount cannot exceed resident's total balance")
                Else
                    newbills.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.SecEntityID)
                    If (newbills.Count < 1) Then Throw New ApplicationException("Autotransaction missing PayTo entity for " & res.DisplayName)
                    Dim payto As FinancialEntity = newbills(0)
                    ' Uses TotalAmount directly, which matches GetTotalAmount because only
                    ' ByTotalAmount rows reach this point.
                    Dim remaining = TotalAmount() - GetPreviousInstallmentTotal()

                    If Amount > remaining Then
                        Throw New Exception("Cannot pay more than the amount remaining.  There is only " & remaining & " remaining on this bill.")
                    End If

                    Try
                        Globals.GlobalSettings.Database.JoinTransaction()

                        ' Raised inside the Try, so the joined transaction is rolled back before
                        ' the exception leaves.
                        If (payto.CollectSalesTax) Then
                            'This should never happen given documentation on front end
                            Throw New Exception("Cannot Process auto transaction payoff on funds that collect tax.")

                        Else

                            so = res.BillInternal(ParentTrans, payto, Amount, "Extra payment: " & Me.Comment, Transaction.BillTypeEnum.AutoTransactionPayoff, 0, 0, DateNow(), DateNow(), GuidReference, 0, 0, 0, True, AutoTransactionID, False, False, Nothing, 0, Me.TagID)

                        End If

                        ' The end date is recomputed after billing, within the same database
                        ' transaction, so it follows the reduced remainder.
                        Me.DateEnd = Me.RecalculateEndDate()

                        ' Paying exactly the remainder turns the row off, which also stamps
                        ' DateDisabled through the IsActive setter.
                        If Amount = remaining Then Me.IsActive = False

                        Me.DBUpdate()

                        Globals.GlobalSettings.Database.CommitTransaction()
                    Catch
                        Globals.GlobalSettings.Database.RollbackTransaction()
                        Throw

                    End Try
                End If
            Case Else
                ' Only bill auto transactions support extra payments.
                Throw New NotImplementedException()
        End Select
        Return so
    End Function

    ''' <summary>
    ''' Builds the first installment on DateStart, then adds one at a time until one is marked
    ''' final. Each installment carries a due date, a day count, an amount and flags. hasMonth,
    ''' AdjustMonthly and date1 carry state from the first installment into the loop. No database
    ''' writes happen here, but ByTotalAmount reads past bills.
    ''' </summary>
    Function GetInstallmentSchedule() As ArrayList
        ' Tier One - Just get transactions so far
        Dim Installments As New ArrayList
        Dim Installment As AutoTransactionInstallment
        Dim hasMonth As Date
        Dim date1 As Date
        Dim NeedsProrate As Boolean = False
        Dim AdjustMonthly As Boolean = False

        Dim PrevTotalCollected As Integer = 0

        Installment = New AutoTransactionInstallment
        Installment.DueDate = DateStart
        Installment.IsStart = True

        ' Under ByTotalAmount the running total starts with what is already billed, so only
        ' unprocessed installments are added to it as the schedule is projected.
        If (ProcessingMethod = ProcessingMethods.ByTotalAmount) Then PrevTotalCollected = GetPreviousInstallmentTotal()

        ' Processed means DateLastApplied has reached the due date; it is the only link between
        ' the schedule and what was actually billed.
        If DateLastApplied >= Installment.DueDate Then
            Installment.IsProcessed = True
        End If

        If PeriodType = PeriodTypeEnum.Daily Then

            ' A daily row whose start equals its end is a single day, final at once.
            If DateStart = DateEnd Then
                Installment.IsFinal = True
            Else
                Installment.IsFinal = False
            End If
            ' Daily amounts are one day at the per-day Amount, or the remainder of TotalAmount
            ' when this installment is final under ByTotalAmount.
            Installment.Amount = AmountDue(1, Installment.IsFinal)
            Installment.Days = 1
        ElseIf PeriodType = PeriodTypeEnum.Monthly Then


            Select Case ProcessingMethod
                Case ProcessingMethods.ByEndDate

                    If DateStart = DateEnd Then
                        Installment.IsFinal = True
                        ' A one-day monthly row is billed as one full month: Days is the length of
                        ' the month starting on DateStart and the amount is the full Amount.
                        Installment.Days = Installment.DueDate.AddMonths(1).Subtract(Installment.DueDate).Days
                        Installment.Amount = Me.Amount
                    Else

                        If IsProrated Then


                            ' we need to check if we are paying more than one month

                            If Installment.DueDate.AddMonths(1) >= DateEnd Then

                                ' The whole range fits within one month of the start, so there is
                                ' a single prorated installment. For example, 1 March to 21 March
                                ' gives 20 days, and with Amount 3100 over March's 31 days the
                                ' amount is 2000.
                                Installment.IsFinal = True
                                NeedsProrate = True
                                Installment.Days = DateEnd.Subtract(Installment.DueDate).Days

                                ' When the end falls exactly one month later, the end day is
                                ' counted as well. For example, 1 March to 1 April bills 32 days
                                ' over 31, which is 3200 at Amount 3100.
                                If Installment.DueDate.AddMonths(1) = DateEnd Then
                                    Installment.Amount = CalculateMonthlyPayment(Installment.DueDate, Installment.Days + 1)
                                Else
                                    Installment.Amount = Me.CalculateMonthlyPayment(Installment.DueDate, Installment.Days)
                                End If

                            Else
                                Installment.IsFinal = False

                                ' The next month's same day passes the bill day, so the first
                                ' period is shortened to end on the bill day next month. For
                                ' example, a start of 20 January with bill day 5 ends on 5
                                ' February: 16 days, and with Amount 3100 over 31 days that is
                                ' 1600.
                                If Installment.DueDate.AddMonths(1).Day > MonthlyBillDay AndAlso MonthlyBillDay <> 0 Then
                                    NeedsProrate = True
                                    AdjustMonthly = True
                                    ' A bill day past the end of the next month is clamped to that
                                    ' month's last day.
                                    If MonthlyBillDay > DateTime.DaysInMonth(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month) Then
                                        hasMonth = New DateTime(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month, DateTime.DaysInMonth(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month))
                                    Else
                                        hasMonth = New DateTime(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month, MonthlyBillDay)
                                    End If

                                    ' hasMonth is kept so the loop can place the second
                                    ' installment on that same bill day.
                                    Installment.Days = hasMonth.Subtract(Installment.DueDate).Days

                                    Installment.Amount = CalculateMonthlyPayment(Installment.DueDate, Installment.Days)
                                Else

                                    ' The start falls before the bill day in its own month, so the
                                    ' first period runs only to the bill day. For example, 3 March
                                    ' with bill day 10 gives 7 days.
                                    If Installment.DueDate.Day < MonthlyBillDay AndAlso MonthlyBillDay <> 0 Then
                                        NeedsProrate = True
                                        AdjustMonthly = True
                                        hasMonth = New DateTime(Installment.DueDate.Year, Installment.DueDate.Month, MonthlyBillDay)
                                        Installment.Days = hasMonth.Subtract(Installment.DueDate).Days
                                        Installment.Amount = CalculateMonthlyPayment(Installment.DueDate, Installment.Days)
                                    Else
                                        ' The start is on the bill day, so the first installment
                                        ' is a full month.
                                        NeedsProrate = False
                                        Installment.Days = Installment.DueDate.AddMonths(1).Subtract(Installment.DueDate).Days
                                        Installment.Amount = CalculateMonthlyPayment(Installment.DueDate, Installment.Days)
                                    End If

                                End If

                            End If

                        Else
                            ' Non-prorated and spanning more than a month: final only if one month
                            ' from the start passes DateEnd. Days and amount are set after the
                            ' Select.
                            If Installment.DueDate.AddMonths(1) > DateEnd Then
                                Installment.IsFinal = True
                            Else
                                Installment.IsFinal = False
                            End If
                            NeedsProrate = False
                        End If
                    End If

                Case ProcessingMethods.ByTotalAmount
                    If (Not Installment.IsProcessed) Then
                        ' Installment.Days is still 0 here, but AmountDue returns the full monthly
                        ' Amount without using days, so each unprocessed month adds one Amount to
                        ' the running total.
                        PrevTotalCollected = PrevTotalCollected + AmountDue(Installment.Days, False)
                    End If

                    If (PrevTotalCollected >= TotalAmount) Then
                        Installment.IsFinal = True
                    Else
                        Installment.IsFinal = False
                    End If
            End Select

            ' Covers non-prorated monthly rows under either method, setting a full month of days
            ' and the per-period or final amount.
            If NeedsProrate = False AndAlso IsProrated = False Then
                Installment.Days = Installment.DueDate.AddMonths(1).Subtract(Installment.DueDate).Days
                Installment.Amount = AmountDue(Installment.Days, Installment.IsFinal)
            End If
        ElseIf PeriodType = PeriodTypeEnum.BiWeekly OrElse PeriodType = PeriodTypeEnum.Weekly Then

            ' One week for Weekly and two for BiWeekly (PeriodLength 2).
            Dim daysInPeriod As Integer = Me.PeriodLength * 7

            ' VB's And binds tighter than Or, so this reads: longer than one period, or start and
            ' end weekdays on opposite sides of WeekStart. Any of these means more than one
            ' installment.
            If DateEnd.Subtract(DateStart).Days > daysInPeriod Or _
                    DateStart.DayOfWeek < WeekStart And DateEnd.DayOfWeek > WeekStart Or _
                    DateStart.DayOfWeek > WeekStart And DateEnd.DayOfWeek < WeekStart Then
                'If more than 2 weeks or if End has to loop to next week, we have more than one installment
                If DateEnd.Subtract(DateStart).Days < daysInPeriod And _
                        DateStart.DayOfWeek > WeekStart And DateEnd.DayOfWeek < WeekStart Then
                    'Only one period, Start on second week and end in first
                    Installment.IsFinal = True
                    ' Shorter than one period with no WeekStart between start and end, so there is
                    ' one final installment. Prorated counting is inclusive: Friday to the
                    ' following Monday is 4 days, which is 4/7 of Amount for a weekly row.
                    date1 = Installment.DueDate
                    Dim TotalDays As Integer = 1
                    If IsProrated Then
                        While (date1 < DateEnd)
                            TotalDays = TotalDays + 1
                            date1 = date1.AddDays(1)
                        End While
                    Else
                        TotalDays = daysInPeriod
                    End If

                    Installment.Amount = AmountDue(TotalDays, True)
                    Installment.Days = TotalDays

                Else


                    ' First of several installments. A prorated count runs from the start up to
                    ' the day before the next WeekStart: with WeekStart Monday, a Thursday start
                    ' gives 4 days, Thursday to Sunday.
                    Installment.IsFinal = False

                    date1 = Installment.DueDate.AddDays(1)
                    Dim TotalDaysInPeriod As Integer = 1
                    If IsProrated Then

                        While (date1.DayOfWeek <> WeekStart)
                            TotalDaysInPeriod = TotalDaysInPeriod + 1
                            date1 = date1.AddDays(1)
                        End While
                        If PeriodLength > 1 Then
                            ' Installment.Days is still 0 here, so a prorated biweekly first
                            ' period always gets the extra week. In the example above, 4 days
                            ' become 11.
                            If Installment.Days < 14 AndAlso IsProrated Then

                                Dim prolong As Integer = 7 * (PeriodLength - 1)
                                TotalDaysInPeriod = TotalDaysInPeriod + prolong
                                date1 = date1.AddDays(prolong)
                            End If
                        End If
                    Else
                        ' Without proration the first installment is billed as a full period,
                        ' whatever weekday it starts on.
                        TotalDaysInPeriod = daysInPeriod
                    End If

                    Installment.Amount = AmountDue(TotalDaysInPeriod, Installment.IsFinal)
                    Installment.Days = TotalDaysInPeriod

                End If

            Else
                ' The range fits in one period without crossing WeekStart, so the only installment
                ' is final, with an inclusive day count when prorated.
                Installment.IsFinal = True
                date1 = Installment.DueDate
                Dim TotalDays As Integer = 1
                If IsProrated Then
                    While (date1 < DateEnd)
                        TotalDays = TotalDays + 1
                        date1 = date1.AddDays(1)
                    End While
                Else
                    TotalDays = daysInPeriod
                End If
                Installment.Amount = AmountDue(TotalDays, True)
                Installment.Days = TotalDays
            End If

        End If
        Installments.Add(Installment)
        If Not Installment.IsFinal Then

            Dim PrevDate As DateTime = Installment.DueDate
            Dim isTooFar As Boolean = False

            ' Each new installment starts the day after the previous due date. A date past year
            ' 9999 is pinned to the 9999 sentinel, and isTooFar keeps every later installment
            ' there.
            While Not Installment.IsFinal
                Installment = New AutoTransactionInstallment
                NeedsProrate = False

                If isTooFar = False Then
                    Try
                        Installment.DueDate = PrevDate.AddDays(1)
                    Catch ex As Exception
                        Installment.DueDate = #12/31/9999#
                    End Try
                Else
                    Installment.DueDate = #12/31/9999#
                End If

                If PeriodType = PeriodTypeEnum.Daily Then

                    If DateLastApplied >= Installment.DueDate Then
                        Installment.IsProcessed = True
                    End If

                    ' Daily schedules end on the first day on or after DateEnd, one day per
                    ' installment.
                    If Installment.DueDate >= DateEnd Then
                        Installment.IsFinal = True
                    Else
                        Installment.IsFinal = False
                    End If

                    Installment.Amount = AmountDue(1, Installment.IsFinal)
                    Installment.Days = 1
                ElseIf PeriodType = PeriodTypeEnum.Monthly Then

                    If Installment.DueDate <> #12/31/9999# Then
                        Try

                            ' we need to add one day because this is becomming the prev date
                            Installment.DueDate = PrevDate

                            ' needs to adjust to the last day if monthly end of the month billdate like 29,30,or 31
                            ' otherwise it has to be determined what is the end of the month if it is less than 
                            ' the monthlybilldate
                            Dim endOfFebruary As Integer = DateTime.DaysInMonth(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month)

                            ' Clamps the bill day to the length of the next month. For example,
                            ' with bill day 31 and a previous due date of 31 January, the next one
                            ' is 28 February (29 in a leap year), and after that 31 March again,
                            ' because the bill day, not the clamped date, drives each step.
                            If endOfFebruary < MonthlyBillDay Then
                                Installment.DueDate = New DateTime(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month, endOfFebruary)
                            Else
                                Installment.DueDate = New DateTime(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month, MonthlyBillDay)

                            End If

                            ' Applies once, right after a shortened first monthly period, so the
                            ' second installment lands on the bill day computed there rather than
                            ' later.
                            If AdjustMonthly = True Then
                                If Installment.DueDate > hasMonth Then
                                    Installment.DueDate = hasMonth
                                End If
                                AdjustMonthly = False
                            End If

                            ' Needs Prorate so we have to figure out what is the ending Date
                            If IsProrated = True Then
                                ' For prorated rows date1 is the end of this period, the bill day
                                ' of the following month clamped the same way.
                                endOfFebruary = DateTime.DaysInMonth(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month)

                                If endOfFebruary < MonthlyBillDay Then
                                    date1 = New DateTime(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month, endOfFebruary)
                                Else
                                    date1 = New DateTime(Installment.DueDate.AddMonths(1).Year, Installment.DueDate.AddMonths(1).Month, MonthlyBillDay)
                                End If

                                ' if the end date is before the monthlybillday then it needs to be moved to the enddate
                                If date1 > DateEnd Then
                                    date1 = DateEnd
                                    NeedsProrate = True
                                End If

                            Else
                                ' Without proration each period is simply one calendar month long.
                                date1 = Installment.DueDate.AddMonths(1)
                            End If

                        Catch
                            Installment.DueDate = #12/31/9999#
                            isTooFar = True
                        End Try

                    End If
                    If NeedsProrate Then
                        ' A period cut at DateEnd counts the end day as well. For example, a due
                        ' date of 10 May with DateEnd 20 May gives 11 days.
                        Installment.Days = date1.Subtract(Installment.DueDate).Days + 1
                    Else
                        Installment.Days = date1.Subtract(Installment.DueDate).Days
                    End If

                    If DateLastApplied >= Installment.DueDate Then
                        Installment.IsProcessed = True
                    End If
                    Select Case ProcessingMethod
                        Case ProcessingMethods.ByEndDate

                            ' NeedsProrate is reset for each installment and set only where date1
                            ' becomes DateEnd, so a cut period is always final here.
                            If (NeedsProrate) Then
                                If (date1 = DateEnd) Then
                                    Installment.IsFinal = True
                                Else
                                    Installment.IsFinal = False
                                End If
                            Else
                                If Installment.DueDate.AddMonths(1) > DateEnd Then
                                    Installment.IsFinal = True
                                Else
                                    Installment.IsFinal = False
                                End If
                            End If


                            If (NeedsProrate) Then
                                ' The proration base is the month starting at date1 (DateEnd), not
                                ' at the due date. For example, 11 days with DateEnd 20 May over
                                ' 31 days at Amount 3100 gives 1100.
                                Installment.Amount = CalculateMonthlyPayment(date1, Installment.Days)
                            Else
                                Installment.Amount = Me.Amount
                            End If
                        ' Adds unprocessed months to the running total. The month that reaches
                        ' TotalAmount is final and takes its own share back out, so AmountDue
                        ' bills only the remainder. For example, with a cap of 2500 and Amount
                        ' 1000 the schedule is 1000, 1000, then 500.
                        Case ProcessingMethods.ByTotalAmount
                            If (Not Installment.IsProcessed) Then
                                PrevTotalCollected = PrevTotalCollected + AmountDue(Installment.Days, False)
                            End If

                            If (PrevTotalCollected >= TotalAmount) Then
                                Installment.IsFinal = True
                                PrevTotalCollected = PrevTotalCollected - AmountDue(Installment.Days, False)
                            Else
                                Installment.IsFinal = False
                            End If
                            Installment.Amount = AmountDue(Installment.Days, Installment.IsFinal, PrevTotalCollected)
                    End Select


                ElseIf PeriodType = PeriodTypeEnum.BiWeekly OrElse PeriodType = PeriodTypeEnum.Weekly Then

                    Dim PeriodDays = Me.PeriodLength * 7
                    ' Moves forward to the next WeekStart day, then adds whole weeks for longer
                    ' periods. With BiWeekly and WeekStart Monday, a previous due date on a Monday
                    ' leads to the Monday two weeks later.
                    While Not Installment.DueDate.DayOfWeek = Me.WeekStart
                        Installment.DueDate = Installment.DueDate.AddDays(1)
                    End While
                    If PeriodLength > 1 Then
                        Dim prolong As Integer = 7 * (PeriodLength - 1)
                        Installment.DueDate = Installment.DueDate.AddDays(prolong)
                    End If
                    If DateLastApplied >= Installment.DueDate Then
                        Installment.IsProcessed = True
                    End If

                    ' Less than a full period is left after this due date, so it is the last one.
                    ' A prorated count runs inclusively up to DateEnd: Monday to Wednesday is 3
                    ' days, which is 3/7 of Amount weekly.
                    If DateEnd.Subtract(Installment.DueDate).Days < PeriodDays Then

                        'ok... two things: 1) is final, and 1 or 2 weeks
                        Installment.IsFinal = True
                        Dim TotalDaysInPeriod = 0
                        Dim date2 = Installment.DueDate
                        If IsProrated Then
                            While (date2 <= DateEnd)
                                TotalDaysInPeriod = TotalDaysInPeriod + 1
                                date2 = date2.AddDays(1)
                            End While
                        Else
                            TotalDaysInPeriod = PeriodDays
                        End If
                        Installment.Amount = AmountDue(TotalDaysInPeriod, Installment.IsFinal)
                        Installment.Days = TotalDaysInPeriod

                    Else

                        'Just 1 or 2 weeks
                        Installment.Amount = AmountDue(PeriodDays, Installment.IsFinal)
                        ' A middle installment always covers a full period of days.
                        Installment.Days = PeriodDays

                    End If

                End If
                PrevDate = Installment.DueDate
                Installments.Add(Installment)

            End While
        End If
        ' The list always ends with the installment marked final, because the loop stops only
        ' after adding it.
        GetInstallmentSchedule = Installments

    End Function

    ''' <summary>
    ''' Passes 0 as previously collected, so a final ByTotalAmount installment priced through this
    ''' overload is the whole TotalAmount. With no As clause, the result is an Object.
    ''' </summary>
    Private Function AmountDue(ByVal Days As Integer, ByVal FinalInstallment As Boolean)
        Return AmountDue(Days, FinalInstallment, 0)
    End Function

    Private Function AmountDue(ByVal Days As Integer, ByVal FinalInstallment As Boolean, ByVal PreviouslyCollected As Integer) As Long
        ' Under ByTotalAmount a final installment gets whatever is left of the cap, never less
        ' than 0, whatever its day count.
        If (ProcessingMethod = ProcessingMethods.ByTotalAmount And FinalInstallment) Then
            'Last Installment of fixed total scheme
            Dim BalanceDue = TotalAmount() - PreviouslyCollected
            If BalanceDue < 0 Then BalanceDue = 0 'Can happen if overrides get used
            Return BalanceDue
        Else
            If PeriodType = PeriodTypeEnum.Daily Then
                ' Daily amounts scale with the days: 3 days at 500 is 1500.
                Return Days * Amount
            ElseIf PeriodType = PeriodTypeEnum.Weekly OrElse PeriodType = PeriodTypeEnum.BiWeekly Then
                Dim PeriodDays = PeriodLength() * 7 'PeriodTypeEnum.Weekly = 7 days, BiWeekly = 14 days
                If IsProrated Then
                    ' The division is floating-point, and the Double is converted to Long by
                    ' rounding to nearest, with halves going to the even value. For example, 4 of
                    ' 7 days at 1000 returns 571.
                    Return (Days / PeriodDays) * Me.Amount
                Else
                    Return Me.Amount
                End If
            ElseIf PeriodType = PeriodTypeEnum.Monthly Then
                ' Monthly amounts ignore the days; the day-based proration for monthly rows
                ' happens in CalculateMonthlyPayment. A period type outside the enum returns 0.
                Return Me.Amount
            End If
        End If
    End Function

    ''' <summary>
    ''' Prorates the monthly Amount by InstallDays over a base of FixedRateDays when it is set,
    ''' otherwise over the length of the month starting at DueDate. For example, Amount 3000 with
    ''' FixedRateDays 30 and 10 days gives 1000.
    ''' </summary>
    Private Function CalculateMonthlyPayment(ByVal DueDate As DateTime, ByVal InstallDays As Integer) As Long
        Dim ProRationAmount As Integer
        'Set the full month billing amount.
        If FixedRateDays > 0 Then 'days on a rate template
            ProRationAmount = FixedRateDays
        Else
            ProRationAmount = DueDate.AddMonths(1).Subtract(DueDate).Days
        End If

        'Pro rate the final payment.
        Dim DueAmount As Long = Math.Round(Me.Amount / ProRationAmount * InstallDays)
        Return DueAmount
    End Function

    Function ProcessWaivers(ByVal Database As clDatabase.Database)
        Dim Waivers As New TransactionList

        'Only uncleared waivers are waitng proccessing. All other waivers
        'have been cleared already.
        Waivers.DBFind(True, TransactionList.DBFindEnum.UnclearedWaiversByAutoTransID, AutoTransactionID)

        ' All pending waivers are applied in one database transaction, so one failure undoes every
        ' waiver in this call.
        Try
            Database.JoinTransaction()
            For Each Waiver As Transaction In Waivers
                Waiver.ProcessAutoTransWaiver(Database)
            Next
            Database.CommitTransaction()
        Catch
            Database.RollbackTransaction()
            Throw

        End Try

    End Function

    ''' <summary>
    ''' Bills every installment that is due by today and unprocessed, each in its own database
    ''' transaction, and stops at the first failure. The list is built once before the loop, so if
    ''' several installments are overdue, each is billed in the same call even though
    ''' DateLastApplied changes partway through.
    ''' </summary>
    Function ProcessInstallments()
        'Only Monthly auto transaction should create installments at this point.
        '  Others will generate full amount installments.

        Dim FundList As New FinancialEntityList
        ' Loads the resident (EntityID) despite the variable name; FundList(0) assumes the lookup
        ' found a row.
        FundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)
        Dim EntityRow As FinancialEntity = FundList(0)

        'Loop thru all due installments
        For Each Installment As AutoTransactionInstallment In GetInstallmentSchedule()
            ' Uses today's date and <=, so an installment due today is billed now, while IsDue
            ' needs the current moment to be past the due date.
            If Installment.DueDate <= DateToday() And Not Installment.IsProcessed Then

                Select Case Type
                    Case Transaction.TransactionType.Bill
                        Dim newbills As New FinancialEntityList
                        newbills.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.SecEntityID)
                        If (newbills.Count < 1) Then
                            Throw New ApplicationException("Autotransaction missing PayTo entity for " & EntityRow.DisplayName)
                        End If

                        Try
                            Globals.GlobalSettings.Database.JoinTransaction()

                            Dim payingFund As FinancialEntity = newbills(0)
                            Dim strPeriodLabel As String

                            If Not EntityRow.IsActive Then
                                ' An inactive resident turns this row off and nothing is billed,
                                ' but the row is still saved below.
                                IsActive = False
                            Else
                                If Installment.IsFinal Then
                                    IsActive = False
                                    'Make the label
                                    If Globals.GlobalSettings.UserOptions.ScheduledPaymentDates("") Then
                                        strPeriodLabel = ""
                                    Else
                                        strPeriodLabel = Installment.DueDate.ToShortDateString() & " through " & DateEnd.ToShortDateString()
                                    End If
                                Else
                                    'Not last installment.  Find the next scheduled due date for nextDue field.
                                    Dim newInstallment As AutoTransactionInstallment
                                    ' A fresh schedule is scanned for the first installment after
                                    ' this one; the loop variable keeps the last installment if
                                    ' none is later.
                                    For Each newInstallment In GetInstallmentSchedule()
                                        If newInstallment.DueDate > Installment.DueDate Then Exit For
                                    Next
                                    DateNextDue = newInstallment.DueDate
                                    'Make the label
                                    If Globals.GlobalSettings.UserOptions.ScheduledPaymentDates("") Then
                                        strPeriodLabel = ""
                                    Else
                                        strPeriodLabel = Installment.DueDate.ToShortDateString() & " to " & newInstallment.DueDate.ToShortDateString()
                                    End If

                                End If

                                'Is this a debt collection agency userOption
                                If Globals.GlobalSettings.SiteFunds.Find(SecEntityID()).AutoTransactionDebtWriteOff() Then
                                    'Write off any previous bills generated by this auto transaction.
                                    Dim oldBills As New TransactionList
                                    ' When the fund has debt write-off enabled, every earlier bill
                                    ' from this auto transaction that is neither cleared nor
                                    ' voided is written off before the new bill is made.
                                    oldBills.DBFind(True, TransactionList.DBFindEnum.BillsByAutoTransactionID, AutoTransactionID)
                                    For Each oldBill As Transaction In oldBills
                                        If (Not (oldBill.IsCleared OrElse oldBill.IsVoided)) Then
                                            oldBill.BillWriteoff(oldBill, Nothing, "Writing Off Old Auto Transaction Debt", DateTime.Now, DateTime.Now, "")
                                        End If
                                    Next
                                End If

                                Dim BillOrigId As Integer = 0
                                'The transaction is prorated and it has an Amount 
                                If (Installment.Amount > 0) Then

                                    ' Zero-amount installments, which a fully used ByTotalAmount
                                    ' cap can produce, create no bill but still advance
                                    ' DateLastApplied below. Tax funds bill through the sales tax
                                    ' bill type with the fund's tax settings; others use plain
                                    ' sales fees.
                                    If payingFund.CollectSalesTax Then
                                        'The original bill is generated against the main fund then a tax invoice is created for the benefit fund  
                                        '  (with the taxable amount and then the non-taxable amount tagged along) with a reversal created for the main fund.
                                        Dim NewID As Integer = 0
                                        BillOrigId = EntityRow.BillInternal(Nothing, payingFund, 0, Installment.Amount, Me.Comment() & " " & strPeriodLabel, Transaction.BillTypeEnum.SalesTaxBill, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, Me.AutoTransactionID, False, False, payingFund.SalesTaxInPrice, payingFund.SalesTaxPercent, NewID, False, False, Nothing, 0, Me.TagID)

                                    Else

                                        BillOrigId = EntityRow.BillInternal(Nothing, payingFund, Installment.Amount, Me.Comment() & " " & strPeriodLabel, Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, Me.AutoTransactionID(), False, False, Nothing, 0, Me.TagID)

                                    End If


                                    ' Records the installment's due date on the bill's detail row,
                                    ' updating an existing detail or creating one.
                                    If BillOrigId > 0 Then

                                        'see if there is already a bill detail object available with this id.

                                        Dim tl As New TransactionDetailList()

                                        tl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, BillOrigId)
                                        If tl.Count > 0 Then
                                            Dim td As TransactionDetail = tl.Item(0)
                                            td.ScheduledPaymentDate = Installment.DueDate
                                            td.DBUpdate()

                                        Else
                                            Dim td As New TransactionDetail()
                                            td.TransactionID = BillOrigId
                                            td.ScheduledPaymentDate = Installment.DueDate

                                            td.DBNew()

                                        End If


                                    End If

                                End If

                                ' Once set to today, every installment dated today or earlier
                                ' counts as processed in later schedules.
                                DateLastApplied = DateToday()

                                If Installment.IsFinal Then
                                    IsActive = False
                                Else
                                    'return to original Installment processing
                                    Dim newInstallment As AutoTransactionInstallment
                                    ' Recomputed from a schedule built after DateLastApplied
                                    ' moved, again taking the first due date after this
                                    ' installment.
                                    For Each newInstallment In GetInstallmentSchedule()
                                        If newInstallment.DueDate > Installment.DueDate Then Exit For
                                    Next
                                    DateNextDue = newInstallment.DueDate
                                End If

                            End If


                            ' need to update the autoTransaction before commit
                            DBUpdate()

                            Globals.GlobalSettings.Database.CommitTransaction()

                        Catch ex As Exception
                            ' ZeroBookingIDException is rethrown unchanged; any other error is
                            ' replaced by a plain Exception carrying only the message, without the
                            ' original type or stack.
                            Globals.GlobalSettings.Database.RollbackTransaction()
                            If TypeOf ex.GetBaseException Is ZeroBookingIDException Then Throw
                            Throw New Exception(ex.Message)

                        End Try

                    Case Else
                        ' The first due installment of a non-bill row ends the whole run.
                        Throw New Exception("Unhandled auto transaction type.")
                End Select
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the unused part of the last processed installment. Refunded and daily rows return 0.
    ''' </summary>
    Function CalculateRefundAmount() As Integer
        ' Tier Two - Calculate refund amount
        If IsRefunded Then
            Return 0

        ElseIf PeriodType = PeriodTypeEnum.Daily Then
            ' Daily transactions should not refund
            Return 0

        ElseIf PeriodType = PeriodTypeEnum.Monthly Or PeriodType = PeriodTypeEnum.Weekly Or PeriodType = PeriodTypeEnum.BiWeekly Then
            Dim Installments As ArrayList = GetInstallmentSchedule()
            Dim CurrentInstallment As AutoTransactionInstallment, LastInstallment As AutoTransactionInstallment
            Dim InstallmentEndDate As DateTime
            ' Walks processed installments until the first unprocessed one. That installment's due
            ' date marks where the last processed period ends; a processed final installment ends
            ' at its due date plus its days.
            For Each Installment As AutoTransactionInstallment In Installments
                If Installment.IsProcessed Then
                    LastInstallment = Installment
                    If Installment.IsFinal Then
                        InstallmentEndDate = Installment.DueDate.AddDays(Installment.Days)
                    End If
                Else
                    CurrentInstallment = Installment
                    InstallmentEndDate = CurrentInstallment.DueDate
                    Exit For
                End If
            Next
            ' Refunds only while the last processed period is still running; with nothing
            ' processed, LastInstallment stays Nothing and the result is 0.
            If InstallmentEndDate > DateToday() And LastInstallment IsNot Nothing Then
                ' Days used since the last processed period began. When the user option is off,
                ' one extra day is counted as used.
                Dim span As TimeSpan = DateToday().Subtract(InstallmentEndDate.Subtract(New TimeSpan(LastInstallment.Days, 0, 0, 0)))
                'global bool check and if false add an extra day
                If Not Globals.GlobalSettings.UserOptions.AutoPaymentRefundIncludeReleaseDate("") Then
                    span = span.Add(New TimeSpan(1, 0, 0, 0))
                End If
                ' For example, an installment of 3000 over 30 days that started 10 days ago, with
                ' the option off, counts 11 days used and refunds 3000 - 100 × 11 = 1900. The
                ' Double result is converted to Integer.
                Return LastInstallment.Amount - (LastInstallment.Amount / LastInstallment.Days * span.TotalDays)
            Else
                'This installment is fully satisfied
                Return 0
            End If
        End If
    End Function

    Function RefundUnusedTime(ByVal ParentTrans As Transaction, ByVal GUIDReference As String) As Long
        Dim BillVoidNewId As Long = 0
        ' Get Fund
        Dim RefundAmount As Integer = CalculateRefundAmount()
        ' Zero or negative refunds return 0 with no changes made.
        If RefundAmount > 0 Then
            'Refund the appropriate amount to the resident account
            Dim BillFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(SecEntityID)
            If BillFund Is Nothing Then
                Throw New Exception("Could not locate billing fund for auto transaction " & Comment)
            End If
            Dim Residents As New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)

            If (Residents.Count = 0) Then
                Throw New Exception("Could not locate resident for auto transaction " & Comment)

            Else

                'If the bill was created for the benefit fund (sales tax bill) it is not credited here.
                Dim OriginalBills As New TransactionList
                OriginalBills.DBFind(True, TransactionList.DBFindEnum.BillsByAutoTransactionID, AutoTransactionID)
                ' Keeps only bills that are not voided, newest first, so the credit goes against
                ' the latest one.
                OriginalBills.ActivateFilter("IsVoided = 0", "DatePosted DESC", DataViewRowState.CurrentRows)
                If OriginalBills.Count > 0 Then
                    ' The newest bill of the sales-fees-with-tax type gets no credit, but the row
                    ' is still marked refunded below.
                    If OriginalBills.Item(0).BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then

                    Else

                        BillVoidNewId = OriginalBills.Item(0).BillCredit(OriginalBills.Item(0), ParentTrans, RefundAmount, 0, "Refund of unused scheduled payment. ",
                                                                         0, DateNow(), DateNow(), GUIDReference, True, False)
                    End If
                    ' Once IsRefunded is set, CalculateRefundAmount returns 0 and later calls
                    ' refund nothing. With no bills found, the flag stays clear.
                    IsRefunded = True
                    DBUpdate()
                End If

            End If
        End If
        ' The ID of the credit transaction, or 0 when nothing was credited.
        Return BillVoidNewId
    End Function

    ''' <summary>
    ''' Runs ProcessInstallments from this override, so an auto transaction whose start date is
    ''' today or earlier is billed for everything already due as part of this hook.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        ProcessInstallments()
    End Sub



End Class
