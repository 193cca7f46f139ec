' Handles payroll posting, grouped billing, fund collections from balances, monthly income totals
' and creation of recurring automatic charges for a financial entity. PayrollPayments creates one
' posted payroll parent transaction. It bills the payer to each resident through BillInternal and
' can then call AvgBalPayrollCollections, which creates a combo parent for each flagged site fund
' and runs AttemptBillPayments on each debtor. AttemptBillPayments calls SumMonthlyIncome, and
' through it SumIncome, for each bill to apply collection thresholds. Every writing method calls
' JoinTransaction first and then commits, or rolls back and rethrows, so nested calls share one
' database transaction and fail together.
Imports libLockdown.modMisc
Imports libLockdown.Transaction
Imports libLockdown.FinancialEntity
Imports System.Data.SqlClient
Imports libLockdown.clsEventLogging
Imports System.ServiceModel
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Reflection

Partial Public Class FinancialEntity
    Inherits TableBase


#Region "DB Interaction"

#Region "Entity-specific Transaction Processing"

    ''' <summary>
    ''' Posts one payroll run and returns the new payroll transaction ID. It writes a posted Payroll
    ''' parent and a TransactionDetail holding the pay period. Then, for each job assignment, it
    ''' prices the work with JA.PayAmount, clears the assignment's unpaid counters, and bills
    ''' PayFromEntity to the resident with a PayrollDetail breakdown when the amount is positive. An
    ''' empty assignment list returns 0 with nothing written.
    ''' </summary>
    Public Shared Function PayrollPayments(ByVal Type As PayrollType, ByVal ParentTrans As Transaction, ByVal PayFromEntity As FinancialEntity, _
                                            ByVal Comment As String, ByVal BankAccountID As Integer, ByVal JobAssignments As JobAssignmentsList, _
                                            ByVal PayPeriodStart As Date, ByVal PayPeriodEnd As Date, ByVal DateWritten As Date, _
                                            ByVal DatePosted As Date, ByVal GUIDReference As String, _
                                            ByVal AvgBalPayrollCollects As Boolean) As Long
#If DEBUG Then
        ' Runs only in DEBUG builds and has no effect on the payroll itself.
        Trace.WriteLine("FinancialEntity.PayrollPayments - started, dates= " & PayPeriodStart.ToLongDateString & " to " & PayPeriodEnd.ToLongDateString)
#End If
        ' These argument checks run before any database work, so a rejected call never opens or
        ' joins a transaction.
        If PayFromEntity Is Nothing Then Throw New ArgumentException("Missing PayFromEntity in PayrollPayments.")
        If BankAccountID < 1 Then Throw New ArgumentException("Missing Bank Account information in PayrollPayments.")

        Dim PayrollTrans As Transaction
        Dim PayrollTransDetail As TransactionDetail
        Dim PayrollDetail As PayrollDetail
        Dim Residents As FinancialEntityList
        Dim Resident As FinancialEntity
        Dim Jobs As ResidentWorkerJobList
        Dim Job As ResidentWorkerJob
        Dim PayGrades As JobPayGradesList
        Dim PayGrade As JobPayGrade
        Dim JA As JobAssignment
        Dim DaysPaid As Integer
        Dim HoursPaid As Decimal
        Dim OTHoursPaid As Decimal
        Dim BonusHoursPaid As Decimal
        Dim BonusAmount As Integer
        Dim Comment2 As String
        Dim ActualHours() As Decimal
        Dim Counter As Integer
        Dim Amount As Long
        Dim BillID As Integer
        Dim JBC As String
        Dim JobAssignments2 As JobAssignmentsList

        ' Returns before JoinTransaction, so an empty run creates no parent transaction, and
        ' callers receive 0 instead of an ID.
        If JobAssignments.Count() < 1 Then Return 0

        ' Comparing a Date to Nothing tests for the default Date value, so unset posting and
        ' written dates fall back to the current moment.
        If DatePosted = Nothing Then DatePosted = Now
        If DateWritten = Nothing Then DateWritten = Now

        ' The check reads the global PayrollMethod setting, not the Type argument. A period must
        ' start on the 1st and end on the last day of the same month and year. In a 30-day month,
        ' ending on the 30th passes and ending on the 29th throws.
        If Globals.GlobalSettings.UserOptions.PayrollMethod = PayrollType.ByJobAssignmentFixedMonth Then
            If Not (PayPeriodStart.Month = PayPeriodEnd.Month) Or _
            Not (PayPeriodStart.Year = PayPeriodEnd.Year) Or _
            Not (PayPeriodStart.Day = 1) Or _
            Not (PayPeriodEnd.Day = DateTime.DaysInMonth(PayPeriodEnd.Year, PayPeriodEnd.Month)) Then
                Throw New Exception("Fixed month payroll can only be run on full months")
            End If
        End If

        Try
            ' From here on, the transaction records, assignment updates, bills and payroll details
            ' share one database transaction, so any throw in the loop undoes every resident
            ' already processed.
            Globals.GlobalSettings.Database.JoinTransaction()

            'Main transaction 
            PayrollTrans = New Transaction
            ' The parent is marked posted at creation. Its TransactionID from DBNew becomes the
            ' parent of each bill and the key of the period detail row.
            PayrollTrans.Type = Transaction.TransactionType.Payroll
            PayrollTrans.DateWritten = DateWritten
            PayrollTrans.DatePosted = DatePosted
            PayrollTrans.IsPosted = True
            PayrollTrans.CommentOrig = Comment
            PayrollTrans.PrimaryEntityID = PayFromEntity.EntityID
            If ParentTrans IsNot Nothing Then
                PayrollTrans.ParentTransactionID = ParentTrans.TransactionID
            End If
            ' An empty reference leaves GUIDReference unset on the new transaction.
            If GUIDReference.Length > 0 Then
                PayrollTrans.GUIDReference = GUIDReference
            End If
            ' DBNew must run before the detail below, because the detail needs the TransactionID
            ' that DBNew assigns.
            PayrollTrans.DBNew()

            'Payroll Detail
            PayrollTransDetail = New TransactionDetail
            PayrollTransDetail.TransactionID = PayrollTrans.TransactionID
            PayrollTransDetail.PayPeriodStartDate = PayPeriodStart
            PayrollTransDetail.PayPeriodEndDate = PayPeriodEnd
            PayrollTransDetail.DBNew()

            'We have to retrieve all the data outside the loop.
            Residents = New FinancialEntityList
            Jobs = New ResidentWorkerJobList
            ' Jobs and pay grades are loaded in full once and looked up by ID in memory, so the
            ' loop issues only the resident query per assignment.
            Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)
            PayGrades = New JobPayGradesList
            PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)

            'History stuff.
            ReDim ActualHours(5) 'We track hours by week using an array.  Simple way to do that.
            ' Counter is used only for the ProgressUpdate event raised at the end of each pass.
            Counter = 1

            ' This second list is filled from JobAssignments before the loop clears any unpaid
            ' values. It is what PayAmount and the fixed-month AssignedDaysInPeriod receive
            ' instead of the list being iterated.
            JobAssignments2 = New JobAssignmentsList
            JobAssignments.CopyInto(JobAssignments2.BaseDataset)
            ' Sorting by DateAssigned ascending makes residents get billed in order of their
            ' oldest assignment first.
            JobAssignments.ActivateFilter(, "DateAssigned ASC")

            RaiseEvent MaximumChanged(JobAssignments.Count)

            For Each JA In JobAssignments
                'The JA object is only our data holder here.
                'The resident is obviously the most important item here.

                'So we have the job assignment.
                'Now we need the Resident.  Even though we got them from this list
                'in the first place, we still have to find them.
                Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, JA.EntityID)
                ' A missing resident aborts the whole run, and the catch rolls back every earlier
                ' bill.
                If Residents.Count < 1 Then
                    Throw New Exception("Missing Resident " & JA.EntityID & " for PayrollPayments.")
                End If
                Resident = Residents.Item(0)

                ' A BookingID of the literal "NonResident" skips only the zero-booking-ID check
                ' below. Such entities still go through pricing and billing.
                If Not Resident.BookingID = "NonResident" Then 'Don't pay non-residents.  We added this feature later in Nov 09
                    'Only check for zero if we pay residents
                    If Globals.GlobalSettings.UserOptions.DisplayBookingID Then
                        If Globals.GlobalSettings.UserOptions.RequireBookingID Then
                            ' The zero check applies only when both DisplayBookingID and
                            ' RequireBookingID are on. CDbl means a booking ID of "0" and one of
                            ' "0.0" both fail.
                            If CDbl(Resident.BookingID) = 0 Then
                                Throw New ZeroBookingIDException(Resident.DisplayName)
                            End If
                        End If
                    End If
                End If

                ' Closed residents stop the run when this option is on, unless the
                ' _ReleaseInProgress flag is set.
                If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents Then
                    If Not Resident.IsActive Then
                        If Not _ReleaseInProgress Then
                            Throw New Exception("The resident " & Resident.DisplayName & " is closed.  Reopen them or remove them from the list and try the transaction again.")
                        End If
                    End If
                End If

                'And the Job, which is in the JA.
                Job = Jobs.Find(JA.JobID)
                ' A missing job or pay grade throws and rolls back the run. No partial payroll is
                ' kept for the assignments already billed.
                If Job Is Nothing Then Throw New Exception("Missing job for JobAssignment: " & JA.JobAssignmentID)

                'Now the PayGrade, which is the most important part of this transaction.
                PayGrade = PayGrades.Find(JA.JobPayGradeID)
                If PayGrade Is Nothing Then Throw New Exception("Missing paygrade for JobAssignment: " & JA.JobAssignmentID)

                'Collect the PayAmount before anything else.
                Amount = JA.PayAmount(PayGrade, PayPeriodStart, PayPeriodEnd, JobAssignments2)
                ' A negative amount stops the run and shows the formatted amount so the user can
                ' correct it. A zero amount passes here but creates no bill further down.
                If Amount < 0 Then Throw New Exception("Attempted to pay " & Resident.DisplayName & " " & MoneyFormat(Amount) & ". Please make the necessary adjustments and run payroll again.")

                'We have to calculate prorated elements before we can set them.
                HoursPaid = JA.UnpaidHoursWorked
                OTHoursPaid = JA.UnpaidOTHoursWorked
                BonusHoursPaid = JA.UnpaidBonusHoursWorked
                BonusAmount = JA.UnpaidBonusAmount
                Comment2 = JA.PayrollComment

                ActualHours(0) = JA.Wk1Hours
                ActualHours(1) = JA.Wk2Hours
                ActualHours(2) = JA.Wk3Hours
                ActualHours(3) = JA.Wk4Hours
                ActualHours(4) = JA.Wk5Hours
                ActualHours(5) = JA.Wk6Hours

                'This is where things begin to get a bunch of special cases.
                'Allthough now, I'm slimming it down.

                If Type = PayrollType.ByJobAssignmentFixedMonth And PayGrade.PayType = JobPayGrade.PayTypes.MonthsOverrideable Then
                    'In this special case, the method used is a fixed month, but we allow the paygrade to override it.
                    'However, this should only be used on in the month long override payroll for EOM offsetting runs.

                    If JA.UnpaidDaysWorked < 0 Then
                        DaysPaid = 30
                    Else
                        DaysPaid = JA.UnpaidDaysWorked
                    End If

                ElseIf Type = PayrollType.ByJobAssignmentFixedMonth And PayGrade.PayType = JobPayGrade.PayTypes.BonusOnly Then
                    ' Bonus-only pay grades in a fixed-month run record zero days, so the payroll
                    ' detail shows no daily component.
                    DaysPaid = 0
                Else
                    'OK, this is for all of them that do not use the fixed month overrideable pay grade type.
                    'First, we check overrides.
                    If Type = PayrollType.ByUnpaidDaysWorked Then
                        'I should have done something like this from the beginning.
                        'This is just a cleaner method of handling the overrides.
                        'You can slimiline others as you see fit.
                        'In this case by unpaid days we use the computed hours and use the stored so I need not factor.
                        DaysPaid = JA.UnpaidDaysWorked
                        ' For timesheet assignments, the assignment's dates are overwritten with
                        ' the pay period. The StartDateForPayPeriod and EndDateForPayPeriod calls
                        ' below see these dates, and DBUpdate saves them.
                        If JA.IsTimesheet Then
                            JA.DateAssigned = PayPeriodStart
                            JA.DateTerminated = PayPeriodEnd
                        End If
                    ElseIf Type = PayrollType.ByJobAssignment Then
                        'In a fixed month we want to use the actual days assigned factor.
                        'If not, then we default how we want.
                        If PayGrade.PayType = JobPayGrade.PayTypes.DaysWorked Then
                            ' Days-worked pay grades take the stored unpaid days. Every other pay
                            ' type counts the assigned days that fall inside the period.
                            DaysPaid = JA.UnpaidDaysWorked
                        Else
                            DaysPaid = JA.AssignedDaysInPeriod(PayPeriodStart, PayPeriodEnd)
                        End If
                        'We default to regular days assigned factor.
                    ElseIf Type = PayrollType.ByJobAssignmentFixedMonth Then
                        ' In a fixed month, the day count also receives the full assignment copy.
                        ' The overrideable and bonus-only cases were already handled above.
                        DaysPaid = JA.AssignedDaysInPeriod(PayPeriodStart, PayPeriodEnd, JobAssignments2)
                    End If
                End If

                'Next, we clear the unpaid values that we just paid off.
                JA.UnpaidDaysWorked = -1 'Clearing the unpaid values.
                JA.UnpaidHoursWorked = 0
                JA.UnpaidOTHoursWorked = 0
                JA.UnpaidBonusAmount = 0
                JA.UnpaidBonusHoursWorked = 0
                JA.Wk1Hours = 0
                JA.Wk2Hours = 0
                JA.Wk3Hours = 0
                JA.Wk4Hours = 0
                JA.Wk5Hours = 0
                JA.Wk6Hours = 0
                JA.PayrollComment = ""
                ' The update runs even when Amount is zero, so a zero-pay assignment still has its
                ' counters and comment cleared.
                JA.DBUpdate()

                'Create a bill                         'Needs job assignment object to log payment history.
                If Amount > 0 Then
                    ' The bill description combines the job name, the pay grade name and the
                    ' assignment's start and end dates clipped to this pay period.
                    JBC = Job.Name() & " (" & PayGrade.Name & ") worked between " & JA.StartDateForPayPeriod(PayPeriodStart).ToShortDateString() & " and " & JA.EndDateForPayPeriod(PayPeriodEnd).ToShortDateString()

                    Dim RiskCheck As New RestrictionCheck()

                    ' The payer is PayFromEntity and the recipient is the resident, with bill type
                    ' ResidentPayroll. Each bill takes its dates from the parent payroll
                    ' transaction and carries the JobAssignmentID. The returned BillID is the key
                    ' that links the pay breakdown to this bill.
                    BillID = PayFromEntity.BillInternal(PayrollTrans, Resident, Amount, JBC, BillTypeEnum.ResidentPayroll, _
                                                   BankAccountID, 0, PayrollTrans.DateWritten, PayrollTrans.DatePosted, "", 0, 0, 0, True, _
                                                   0, True, True, RiskCheck, JA.JobAssignmentID)

                    'Create detail
                    PayrollDetail = New PayrollDetail
                    PayrollDetail.TransactionID = BillID
                    PayrollDetail.PayPeriodStartDate = JA.StartDateForPayPeriod(PayPeriodStart)
                    PayrollDetail.PayPeriodEndDate = JA.EndDateForPayPeriod(PayPeriodEnd)
                    PayrollDetail.MonthlyRate = PayGrade.PayRateMonthly
                    PayrollDetail.DaysPaid = DaysPaid
                    PayrollDetail.DailyRate = PayGrade.PayRateDaily
                    PayrollDetail.HoursPaid = HoursPaid
                    PayrollDetail.HourlyRate = PayGrade.PayRateHourly
                    PayrollDetail.OTHourlyRate = PayGrade.PayRateOvertimeHourly
                    PayrollDetail.OTHoursPaid = OTHoursPaid
                    PayrollDetail.BonusHourlyRate = PayGrade.PayRateBonusHourly
                    PayrollDetail.BonusHoursPaid = BonusHoursPaid
                    PayrollDetail.BonusAmount = BonusAmount
                    'new historical elements
                    PayrollDetail.Wk1Hours = ActualHours(0)
                    PayrollDetail.Wk2Hours = ActualHours(1)
                    PayrollDetail.Wk3Hours = ActualHours(2)
                    PayrollDetail.Wk4Hours = ActualHours(3)
                    PayrollDetail.Wk5Hours = ActualHours(4)
                    PayrollDetail.Wk6Hours = ActualHours(5)
                    PayrollDetail.Comment = Comment2
                    PayrollDetail.DBNew()
                End If

                Counter = Counter + 1
                RaiseEvent ProgressUpdate(Counter)
            Next

            ' Fund collections run after every resident is billed and inside the same transaction,
            ' so a failure there also rolls back the payroll.
            If AvgBalPayrollCollects Then
                AvgBalPayrollCollections(PayrollTrans, PayrollTrans.DateWritten, PayrollTrans.DatePosted)
            End If

            Globals.GlobalSettings.Database.CommitTransaction()
            Return PayrollTrans.TransactionID

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            ' The bare Throw rethrows the original exception with its stack trace after the
            ' rollback.
            Throw
        End Try

    End Function

    ''' <summary>
    ''' This is the combo bill function.
    ''' </summary>
    ''' <remarks>
    ''' This is a simpler way to bill.  You just pass the array of required info and amounts.
    ''' </remarks>
    Public Function BillInternalCombo(ByVal ParentTrans As Transaction, ByVal BillParameters() As BillInternalParameters, _
                                      ByVal Comment As String, ByVal GUIDReference As String, _
                                      ByVal DateWritten As Date, ByVal DatePosted As Date) As Long

        ' Creates one posted ComboTransaction parent of type BillCombo, with this entity as
        ' primary. It then creates one BillInternal bill under it per parameter set, all in one
        ' database transaction.
        Try
            Globals.GlobalSettings.Database.JoinTransaction()

            Dim ComboParent As New Transaction
            ComboParent.Type = Transaction.TransactionType.ComboTransaction
            ComboParent.ComboType = ComboTypeEnum.BillCombo
            ComboParent.CommentOrig = Comment
            ComboParent.PrimaryEntityID = EntityID
            If GUIDReference.Length > 0 Then
                ComboParent.GUIDReference = GUIDReference
            End If

            ' When a parent is supplied, its dates win, and the DateWritten and DatePosted
            ' arguments are ignored.
            If Not ParentTrans Is Nothing Then
                ComboParent.ParentTransactionID = ParentTrans.TransactionID
                ComboParent.DateWritten = ParentTrans.DateWritten
                ComboParent.DatePosted = ParentTrans.DatePosted
            Else
                ComboParent.DateWritten = DateWritten
                ComboParent.DatePosted = DatePosted
            End If
            ComboParent.IsPosted = True
            ' The parent is saved and posted before any bill is created, because each BillInternal
            ' call receives it as the bill's parent.
            ComboParent.DBNew()
            ComboParent.Post()

            ' An empty parameter array still creates and posts the combo parent, with no bills
            ' under it.
            For Each Bill As BillInternalParameters In BillParameters
                BillInternal(ComboParent, Bill)
            Next

            Globals.GlobalSettings.Database.CommitTransaction()

            Return ComboParent.TransactionID

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Runs only for site funds with AvgBalancePayrollCollection set. For each one, it finds the
    ''' active bills payable to that fund, loads the primary entities of those bills, and creates a
    ''' posted, cleared combo parent named after the fund. It then asks each of those entities to
    ''' pay toward that fund.
    ''' </summary>
    Public Shared Function AvgBalPayrollCollections(ByVal ParentTrans As Transaction, ByVal DateWritten As Date, ByVal DatePosted As Date) As Long
        Dim FinancialEntities As New FinancialEntityList()
        Dim Transactions As New TransactionList()

        For Each SF As FinancialEntity In Globals.GlobalSettings.SiteFunds
            If SF.AvgBalancePayrollCollection Then
                ' Both lists are reloaded with True for each fund, so only that fund's bills and
                ' debtors are collected under its combo parent.
                Transactions.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPayToEntity, SF.EntityID)
                FinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Transactions.BuildPrimaryEntityIDList)
                'Multiple residents, make a seperate transaction for each collection from each resident that must be paid.
                Dim ComboParent As New Transaction
                ComboParent.Type = Transaction.TransactionType.ComboTransaction
                ComboParent.ComboType = ComboTypeEnum.AvgPayrollBalCollect
                ComboParent.DatePosted = DatePosted
                ComboParent.DateWritten = DateWritten
                ComboParent.IsCleared = True
                ComboParent.IsPosted = True
                ComboParent.PrimaryEntityID = SF.EntityID
                If ParentTrans IsNot Nothing Then
                    ComboParent.ParentTransactionID = ParentTrans.TransactionID
                End If
                ComboParent.CommentOrig = SF.Name & " Payroll Collection"
                ComboParent.DBNew()
                ComboParent.Post()
                For Each SecEntity As FinancialEntity In FinancialEntities
                    ' The arguments select percent billing and payroll-percent billing with the
                    ' cash drawer's bank account, and restrict collection to bills for SF. The
                    ' payroll calculation amount of zero makes the collected percentage start from
                    ' the debtor's available balance.
                    SecEntity.AttemptBillPayments(ComboParent, FinancialEntity.BillPaymentTypeEnum.MainBalance, Globals.GlobalSettings.CashDrawer.BankAccountID, True, True, False, 0, 0, False, SF, 0, 0)
                Next
            End If
        Next
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Adds up the cleared amounts of money this entity received between StartDate and EndDate. The
    ''' first query replaces the list and the next two append with False. Adds and ACH deposits
    ''' always count, while bills count only when their BillType is one of the deposit, pay,
    ''' payroll, sale or interest types listed.
    ''' </summary>
    Public Function SumIncome(ByVal StartDate As Date, ByVal EndDate As Date) As Long
        Dim Transactions As New TransactionList()
        Dim Total As Long = 0

        Transactions.DBFind(True, TransactionList.DBFindEnum.ActiveAddsByEntity, EntityID, 0, StartDate, EndDate)
        Transactions.DBFind(False, TransactionList.DBFindEnum.ActiveBillsByPayToEntity, EntityID, 0, StartDate, EndDate)
        Transactions.DBFind(False, TransactionList.DBFindEnum.AllACHDepositsByEntity, EntityID, 0, StartDate, EndDate)

        For Each Trans As Transaction In Transactions
            If (Trans.Type = Transaction.TransactionType.Add OrElse Trans.Type = Transaction.TransactionType.ACHDeposit) OrElse _
               (Trans.Type = Transaction.TransactionType.Bill AndAlso _
                (Trans.BillType = BillTypeEnum.GiftCardDeposit OrElse _
                 Trans.BillType = BillTypeEnum.ResidentPay OrElse _
                 Trans.BillType = BillTypeEnum.ResidentPayroll OrElse _
                 Trans.BillType = BillTypeEnum.ResidentPayrollBonus OrElse _
                 Trans.BillType = BillTypeEnum.MerchandiseSale OrElse _
                 Trans.BillType = BillTypeEnum.ICSKioskDeposit OrElse _
                 Trans.BillType = BillTypeEnum.CommissaryCashDeposit OrElse _
                 Trans.BillType = BillTypeEnum.ACECashlessDeposit OrElse _
                 Trans.BillType = BillTypeEnum.TelmateKiosk OrElse _
                 Trans.BillType = BillTypeEnum.InterestPayment OrElse _
                 Trans.BillType = BillTypeEnum.WesternUnion OrElse _
                 Trans.BillType = BillTypeEnum.WesternUnionWebDeposit OrElse _
                 Trans.BillType = BillTypeEnum.ExternalDeposit OrElse _
                 Trans.BillType = BillTypeEnum.MoneyGramV2)) Then
                ' ClrAmount is summed as returned, so the total has the same money units as the
                ' transactions.
                Total += Trans.ClrAmount
            End If
        Next

        Return Total
    End Function

    Public Function SumMonthlyIncome() As Long
        ' Covers the current calendar month. The start is midnight on the 1st, and the end is one
        ' month later minus one millisecond, which is the last millisecond of the month's final
        ' day.
        Dim StartDate As New Date(DateToday().Year, DateToday().Month, 1)
        Dim EndDate As Date = StartDate.AddMonths(1).AddMilliseconds(-1)
        Return SumIncome(StartDate, EndDate)
    End Function

    Public Function AttemptBillPayments(ByVal MainTransaction As Transaction, ByVal MoneySource As BillPaymentTypeEnum, ByVal BankAccountID As Integer, _
                                        ByVal UsePercentBilling As Boolean, ByVal UsePayrollPercent As Boolean, ByVal LoanRepaymentOnly As Boolean, _
                                        ByVal TotalPaid As Long, ByVal SpecifiedAmount As Long, ByVal IgnoreMinCommBal As Boolean) As Long
        ' Forwards with no PayToEntity and both calculation amounts at zero. No fund filter is
        ' applied, and percentages start from the available balance.
        Return AttemptBillPayments(MainTransaction, MoneySource, BankAccountID, UsePercentBilling, UsePayrollPercent, LoanRepaymentOnly, _
                                   TotalPaid, SpecifiedAmount, IgnoreMinCommBal, Nothing, 0, 0)
    End Function

    ''' <summary>
    ''' Pays this entity's uncleared bills from its balance and returns the running TotalPaid, which
    ''' includes the amount passed in. It sets an available balance and caps it by MoneySource. For
    ''' each eligible bill, it works out an amount by the fund's percent rules and pays it through
    ''' PayBillFromAllBankAccounts. Each payment is added to TotalPaid, which later bills subtract.
    ''' </summary>
    Public Function AttemptBillPayments(ByVal MainTransaction As Transaction, ByVal MoneySource As BillPaymentTypeEnum, ByVal BankAccountID As Integer, _
                                        ByVal UsePercentBilling As Boolean, ByVal UsePayrollPercent As Boolean, ByVal LoanRepaymentOnly As Boolean, _
                                        ByVal TotalPaid As Long, ByVal SpecifiedAmount As Long, ByVal IgnoreMinCommBal As Boolean, _
                                        ByVal PayToEntity As FinancialEntity, ByVal PayrollPercentCalculationAmount As Integer, _
                                        ByVal FENVOLINPercentCalculationAmount As Integer) As Long
        Dim DB As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Bills As New TransactionList()
        Dim Bill As Transaction
        Dim AvailableBalance As Long = 0
        Dim PayAmount As Long = 0
        Dim Details As New TransactionDetailList()
        Dim RiskCheck As RestrictionCheck
        Dim CanCollect As Boolean
        Dim UseBankAccountID As Integer
        Dim PayToFund As FinancialEntity
        Dim Account As BankAccount

        Try
            DB.JoinTransaction()
            ' Accounts are loaded first so the balance reads below see the entity's accounts.
            LoadAccounts()

            If BankAccountID > 0 Then
                ' Adding TotalPaid counts amounts the caller already paid this run back into the
                ' base. An account holding 700 with 300 already paid gives 1000.
                AvailableBalance = GetPrimaryAccountBalance(BankAccountID) + TotalPaid
            Else
                If EntityGroup = EntityGroupEnum.Resident Then
                    ' Without a bank account, residents use their main resident balance and other
                    ' entities use their total balance.
                    AvailableBalance = CLng(GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main))
                Else
                    AvailableBalance = GetTotalBalance()
                End If
            End If

            Select Case MoneySource
                Case BillPaymentTypeEnum.ThisTransactionOnly
                    ' This caps the balance at the triggering transaction's cleared amount. A
                    ' balance of 1000 with a 250 deposit gives 250.
                    If MainTransaction.ClrAmount < AvailableBalance Then AvailableBalance = MainTransaction.ClrAmount
                Case BillPaymentTypeEnum.MainBalance
                Case BillPaymentTypeEnum.SpecifiedAmount
                    ' When SpecifiedAmount is below the balance, the new base is SpecifiedAmount
                    ' plus TotalPaid. A specified 200 with 50 already paid gives 250, and the
                    ' later subtractions of TotalPaid leave 200 to spend.
                    If SpecifiedAmount < AvailableBalance Then AvailableBalance = SpecifiedAmount + TotalPaid
                Case Else
                    ' Any other money source throws, and the catch rolls back before rethrowing.
                    Throw New Exception("Unhandled moneysource in AttemptBillPayments.")
            End Select

            Bills.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)
            If PayToEntity IsNot Nothing Then
                ' With a target fund, only bills owed to that fund stay visible. They are ordered
                ' by CollectPriority and then oldest DateWritten, which is the order they get
                ' paid.
                Bills.ActivateFilter("SecEntityID = " & PayToEntity.EntityID, "CollectPriority ASC, DateWritten ASC", DataViewRowState.CurrentRows)
            End If

            ' RiskCheck is created only when there are bills. The loop reads it only in the
            ' non-payroll percent branch.
            If Bills.Count > 0 Then RiskCheck = New RestrictionCheck()

            For Each Bill In Bills
                CanCollect = True
                ' With LoanRepaymentOnly set, only LoanRepayment bills are considered. Otherwise
                ' every bill is considered.
                If Not LoanRepaymentOnly Or Bill.BillType = BillTypeEnum.LoanRepayment Then
                    If BankAccountID > 0 Then
                        UseBankAccountID = BankAccountID
                    Else
                        ' Without a given account, the first global bank account with a positive
                        ' primary balance is used. If none is positive, UseBankAccountID keeps its
                        ' previous value, which is 0 on the first bill.
                        For Each Account In Globals.GlobalSettings.BankAccounts
                            If GetPrimaryAccountBalance(CInt(Account.BankAccountID)) > 0 Then
                                UseBankAccountID = CInt(Account.BankAccountID)
                                Exit For
                            End If
                        Next
                    End If

                    PayToFund = Globals.GlobalSettings.SiteFunds.Find(Bill.SecEntityID)

                    ' A positive threshold blocks collection while this month's income is at or
                    ' below it. With a threshold of 5000, income of 4000 blocks and 6000 allows.
                    ' Income is queried again for every bill.
                    If SumMonthlyIncome() <= Bill.CollectionAmountThreshold AndAlso Bill.CollectionAmountThreshold > 0 Then CanCollect = False

                    ' Merges, releases and closings always collect, overriding the income
                    ' threshold above.
                    If MainTransaction IsNot Nothing AndAlso _
                       (MainTransaction.Type = Transaction.TransactionType.ResidentMerge OrElse _
                        MainTransaction.Type = Transaction.TransactionType.ResidentRelease OrElse _
                        MainTransaction.Type = Transaction.TransactionType.CloseEntity OrElse _
                        MainTransaction.Type = Transaction.TransactionType.ResidentReleaseReissue OrElse _
                        MainTransaction.Type = Transaction.TransactionType.ReleaseGroup OrElse _
                        MainTransaction.Type = Transaction.TransactionType.CloseEntityReissue OrElse _
                        MainTransaction.Type = Transaction.TransactionType.CloseChildAccount OrElse _
                        MainTransaction.Type = Transaction.TransactionType.CloseChildAccountReissue) Then
                        CanCollect = True
                    End If

                    If CanCollect Then
                        If UsePercentBilling Then
                            ' Funds that collect only while the entity is closed skip percentages.
                            ' A closed entity pays everything still available, and an active one
                            ' pays nothing.
                            If Not PayToFund.CollectOnlyWhileClosed Then
                                If UsePayrollPercent Then
                                    Dim CalcAmount As Integer
                                    ' The payroll percentage uses PayrollPercentCalculationAmount
                                    ' when it is positive. Otherwise it uses the available
                                    ' balance, narrowed to Integer.
                                    If PayrollPercentCalculationAmount > 0 Then
                                        CalcAmount = PayrollPercentCalculationAmount
                                    Else
                                        CalcAmount = CInt(AvailableBalance)
                                    End If

                                    If PayToFund.AvgBalancePayrollCollection Then
                                        ' Average-balance funds collect only when this call
                                        ' targets that same fund. The base becomes the smaller of
                                        ' CalcAmount and the bill's first detail
                                        ' InitialCollectBalance. At 10 percent with a CalcAmount
                                        ' of 5000 and an initial balance of 3000, the amount is
                                        ' 300. With no detail row, it is 500.
                                        If PayToEntity IsNot Nothing AndAlso PayToFund.EntityID = PayToEntity.EntityID Then
                                            Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Bill.TransactionID)
                                            If Details.Count = 0 OrElse Details.Item(0).InitialCollectBalance < CalcAmount Then
                                                PayAmount = CLng(PayToFund.PayrollCollectionPercent * CalcAmount / 100 - TotalPaid)
                                            Else
                                                PayAmount = CLng(PayToFund.PayrollCollectionPercent * Details.Item(0).InitialCollectBalance / 100 - TotalPaid)
                                            End If
                                        Else
                                            PayAmount = 0
                                        End If
                                    Else
                                        PayAmount = CLng(PayToFund.PayrollCollectionPercent * CalcAmount / 100 - TotalPaid)
                                    End If

                                    ' The amount is capped at what is still spendable. With a
                                    ' balance of 1000 and 800 already paid, at most 200 goes to
                                    ' this bill.
                                    If PayAmount > AvailableBalance - TotalPaid Then PayAmount = AvailableBalance - TotalPaid
                                Else
                                    ' A negative restricted percentage means none applies, and the
                                    ' bill's own CollectPercent is used instead. At 25 percent of
                                    ' a FENVOLINPercentCalculationAmount of 2000 with 100 already
                                    ' paid, the amount is 400 before the cap.
                                    Dim RestrictedPct As Integer = RiskCheck.GetRestrictedCollectPct(Me, CInt(Bill.SecEntityID), RestrictionCheck.CollectPctTypes.OverTime)
                                    If FENVOLINPercentCalculationAmount > 0 Then
                                        If Not RestrictedPct < 0 Then
                                            PayAmount = CLng(RestrictedPct * FENVOLINPercentCalculationAmount / 100 - TotalPaid)
                                        Else
                                            PayAmount = CLng(Bill.CollectPercent * FENVOLINPercentCalculationAmount / 100 - TotalPaid)
                                        End If
                                        If PayAmount > AvailableBalance - TotalPaid Then PayAmount = AvailableBalance - TotalPaid
                                    Else
                                        If Not RestrictedPct < 0 Then
                                            ' Without a FENVOLIN amount, the percentage is taken
                                            ' of the available balance, and this branch applies no
                                            ' spendable cap.
                                            PayAmount = CLng(RestrictedPct * AvailableBalance / 100 - TotalPaid)
                                        Else
                                            PayAmount = CLng(Bill.CollectPercent * AvailableBalance / 100 - TotalPaid)
                                        End If
                                    End If
                                End If
                            ElseIf PayToFund.CollectOnlyWhileClosed AndAlso Not IsActive Then
                                PayAmount = AvailableBalance - TotalPaid
                            ElseIf PayToFund.CollectOnlyWhileClosed AndAlso IsActive Then
                                PayAmount = 0
                            End If
                        Else
                            ' Without percent billing, each bill takes everything still spendable,
                            ' so later bills get only what earlier ones left.
                            PayAmount = AvailableBalance - TotalPaid
                        End If

                        ' During a release, funds without CollectOnRelease receive nothing, even
                        ' after the amounts worked out above.
                        If MainTransaction.Type = Transaction.TransactionType.ResidentRelease AndAlso Not PayToFund.CollectOnRelease Then PayAmount = 0

                        If PayAmount > 0 Then
                            ' The payment function returns the amount actually paid, which is
                            ' added to TotalPaid. With a 1000 balance, a first bill that takes 600
                            ' leaves a full-pay second bill with 400.
                            TotalPaid = TotalPaid + PayBillFromAllBankAccounts(Bill, MainTransaction, CInt(PayAmount), UseBankAccountID, IgnoreMinCommBal, "")
                        End If

                        ' After any payment, a resident's active payment plan is deactivated once
                        ' total debt drops below 1.
                        If TotalPaid > 0 AndAlso Globals.GlobalSettings.UserOptions.PaymentPlansEnabled Then
                            If EntityGroup = EntityGroupEnum.Resident Then
                                Dim Plan As PaymentPlan = GetActivePaymentPlan()
                                If Plan IsNot Nothing Then
                                    Dim TotalDebt As Integer = 0
                                    TotalDebt = CInt(GetTotalDebt())
                                    If TotalDebt < 1 Then Plan.DeactivatePlan("All debt is paid off.")
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            DB.CommitTransaction()

        Catch ex As Exception
            DB.RollbackTransaction()
            Throw
        End Try

        ' The returned total includes the TotalPaid passed in. Passing 100 and then paying 200
        ' returns 300.
        Return TotalPaid
    End Function

    Public Function AutoTransaction(ByRef PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal IsProrated As Boolean, ByVal Comment As String, _
                                    ByVal Type As Transaction.TransactionType, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal WeekStart As DayOfWeek, _
                                    ByVal PeriodType As libLockdown.AutoTransaction.PeriodTypeEnum, ByVal TagID As Integer) As Long
        ' This overload chain fills in defaults one parameter at a time: TotalAmount 0 with
        ' ByEndDate, RestrictionID 0, PeriodLength 1, a collection threshold of 0, and finally no
        ' fixed daily rate with MonthlyBillDay 0.
        Return Me.AutoTransaction(PayToEntity, Amount, IsProrated, Comment, Type, DateStart, DateEnd, WeekStart, PeriodType, TagID, _
                                  0, libLockdown.AutoTransaction.ProcessingMethods.ByEndDate)
    End Function

    Public Function AutoTransaction(ByRef PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal IsProrated As Boolean, ByVal Comment As String, _
                                    ByVal Type As Transaction.TransactionType, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal WeekStart As DayOfWeek, _
                                    ByVal PeriodType As libLockdown.AutoTransaction.PeriodTypeEnum, ByVal TagID As Integer, ByVal TotalAmount As Integer, _
                                    ByVal ProcessingMethod As libLockdown.AutoTransaction.ProcessingMethods) As Long
        Return Me.AutoTransaction(PayToEntity, Amount, IsProrated, Comment, Type, DateStart, DateEnd, WeekStart, PeriodType, TagID, _
                                  TotalAmount, ProcessingMethod, 0)
    End Function

    Public Function AutoTransaction(ByRef PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal IsProrated As Boolean, ByVal Comment As String, _
                                    ByVal Type As Transaction.TransactionType, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal WeekStart As DayOfWeek, _
                                    ByVal PeriodType As libLockdown.AutoTransaction.PeriodTypeEnum, ByVal TagID As Integer, ByVal TotalAmount As Integer, _
                                    ByVal ProcessingMethod As libLockdown.AutoTransaction.ProcessingMethods, ByVal RestrictionID As Integer) As Long
        Return Me.AutoTransaction(PayToEntity, Amount, IsProrated, Comment, Type, DateStart, DateEnd, WeekStart, PeriodType, TagID, _
                                  TotalAmount, ProcessingMethod, RestrictionID, 1)
    End Function

    Public Function AutoTransaction(ByRef PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal IsProrated As Boolean, ByVal Comment As String, _
                                    ByVal Type As Transaction.TransactionType, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal WeekStart As DayOfWeek, _
                                    ByVal PeriodType As libLockdown.AutoTransaction.PeriodTypeEnum, ByVal TagID As Integer, ByVal TotalAmount As Integer, _
                                    ByVal ProcessingMethod As libLockdown.AutoTransaction.ProcessingMethods, ByVal RestrictionID As Integer, _
                                    ByVal PeriodLength As Integer) As Long
        Return Me.AutoTransaction(PayToEntity, Amount, IsProrated, Comment, Type, DateStart, DateEnd, WeekStart, PeriodType, TagID, _
                                  TotalAmount, ProcessingMethod, RestrictionID, PeriodLength, 0)
    End Function

    Public Function AutoTransaction(ByRef PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal IsProrated As Boolean, ByVal Comment As String, _
                                    ByVal Type As Transaction.TransactionType, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal WeekStart As DayOfWeek, _
                                    ByVal PeriodType As libLockdown.AutoTransaction.PeriodTypeEnum, ByVal TagID As Integer, ByVal TotalAmount As Integer, _
                                    ByVal ProcessingMethod As libLockdown.AutoTransaction.ProcessingMethods, ByVal RestrictionID As Integer, _
                                    ByVal PeriodLength As Integer, ByVal CollectionAmountThreshold As Integer) As Long
        Return Me.AutoTransaction(PayToEntity, Amount, IsProrated, Comment, Type, DateStart, DateEnd, WeekStart, PeriodType, TagID, _
                                  TotalAmount, ProcessingMethod, RestrictionID, PeriodLength, CollectionAmountThreshold, False, 0)
    End Function

    Public Function AutoTransaction(ByRef PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal IsProrated As Boolean, ByVal Comment As String, _
                                    ByVal Type As Transaction.TransactionType, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal WeekStart As DayOfWeek, _
                                    ByVal PeriodType As libLockdown.AutoTransaction.PeriodTypeEnum, ByVal TagID As Integer, ByVal TotalAmount As Integer, _
                                    ByVal ProcessingMethod As libLockdown.AutoTransaction.ProcessingMethods, ByVal RestrictionID As Integer, _
                                    ByVal PeriodLength As Integer, ByVal CollectionAmountThreshold As Integer, _
                                    ByVal UseFixedDailyRate As Boolean, ByVal MonthlyBillDay As Integer) As Long
        ' Converting to a short date string and back drops the time of day, using the current
        ' culture's date format.
        DateEnd = CDate(DateEnd.ToShortDateString())

        If Not Amount > 0 Then Throw New ArgumentException("Amount must be greater than zero.")
        If PayToEntity Is Nothing OrElse PayToEntity.EntityID < 1 Then Throw New ArgumentException("A PayTo entity must be specified.")
        ' The total-amount method is allowed only for monthly periods and only for funds that do
        ' not collect sales tax.
        If ProcessingMethod = libLockdown.AutoTransaction.ProcessingMethods.ByTotalAmount And Not (PeriodType = libLockdown.AutoTransaction.PeriodTypeEnum.Monthly) Then
            Throw New ArgumentException("Total Amount processing method is only supported with monthly period type.")
        End If
        If ProcessingMethod = libLockdown.AutoTransaction.ProcessingMethods.ByTotalAmount And PayToEntity.CollectSalesTax Then
            Throw New ArgumentException("Total Amount processing method is not supported with funds that collect sales tax")
        End If
        ' Users without the Billing access flag get a SecurityException before any record is
        ' built.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Billing) Then Throw New SecurityException()

        Dim AutoTransList As New AutoTransactionList()
        Dim AutoTrans As libLockdown.AutoTransaction = AutoTransList.NewAutoTransaction()

        AutoTrans.EntityID = EntityID
        AutoTrans.PeriodType = PeriodType
        ' Monthly schedules keep MonthlyBillDay only when prorated and otherwise store 0.
        ' Non-monthly schedules store WeekStart instead.
        If PeriodType = libLockdown.AutoTransaction.PeriodTypeEnum.Monthly Then
            If IsProrated Then
                AutoTrans.MonthlyBillDay = MonthlyBillDay
            Else
                AutoTrans.MonthlyBillDay = 0
            End If
        Else
            AutoTrans.WeekStart = WeekStart
        End If
        ' CInt throws OverflowException for amounts above Integer.MaxValue, before anything is
        ' saved.
        AutoTrans.Amount = CInt(Amount)
        AutoTrans.DateStart = DateStart
        AutoTrans.DateEnd = DateEnd
        AutoTrans.Comment = Comment
        AutoTrans.IsProrated = IsProrated
        AutoTrans.SecEntityID = PayToEntity.EntityID
        AutoTrans.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
        AutoTrans.TagID = TagID
        AutoTrans.TotalAmount = TotalAmount
        AutoTrans.ProcessingMethod = ProcessingMethod
        AutoTrans.RestrictionID = RestrictionID
        AutoTrans.PeriodLength = PeriodLength
        AutoTrans.CollectionAmountThreshold = CollectionAmountThreshold
        If UseFixedDailyRate Then
            ' A fixed daily rate stores the preferred days-in-month setting, and 0 means no fixed
            ' rate.
            AutoTrans.FixedRateDays = Globals.GlobalSettings.UserOptions.PreferredDaysInMonth
        Else
            AutoTrans.FixedRateDays = 0
        End If
        If ProcessingMethod = libLockdown.AutoTransaction.ProcessingMethods.ByTotalAmount Then
            ' For total-amount schedules, the end date is recalculated after every other field is
            ' set, replacing the DateEnd passed in.
            AutoTrans.DateEnd = AutoTrans.RecalculateEndDate()
        End If
        AutoTrans.DBNew()

        ' The ID is read after DBNew, which assigns it when the row is saved.
        Return AutoTrans.AutoTransactionID
    End Function

    ''' <summary>
    ''' Blank or whitespace SSN text is invalid. Numeric text must parse to a value above zero, so
    ''' all zeros fails. Any non-numeric text, such as text with dashes or letters, counts as valid.
    ''' </summary>
    Public Function IsSSNValid() As Boolean
        Dim Valid As Boolean = False

        If _row.SSNString.Trim().Length > 0 Then
            If IsNumeric(_row.SSNString) Then
                If CLng(_row.SSNString) > 0 Then Valid = True
            Else
                Valid = True
            End If
        End If

        Return Valid
    End Function

    ''' <summary>
    ''' The new-record hooks inherited from TableBase do nothing for this class.
    ''' </summary>
    Protected Overrides Sub NewPrep()
    End Sub

    Protected Overrides Sub NewPost()
    End Sub

End Class
