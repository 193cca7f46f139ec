' Decides whether a resident counts as indigent on a given date, and records property items
' against the resident. The indigence overloads feed into one another. The date-only forms add up
' the resident's balance across every bank account, rolling it back to the check date from account
' changes when that date is not today. They then pass the total to the overload holding the rules.
' That overload starts from indigent and lets each enabled option in
' Globals.GlobalSettings.UserOptions veto it: balance thresholds, days since booking, recent
' commissary purchases, peak balance, receipts in a rolling or calendar window, and a restriction
' match. The property methods either create new items or, on import, reactivate matching inactive
' ones, then assign each item to this entity; CreateProperty and CreatePropertyFromKit join the
' shared database transaction and roll it back on failure.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Partial Public Class FinancialEntity
	Inherits TableBase
    Implements ISecurityItem

    'indigent inmates have less then the allotted amount in their account and have had the proper amount of time pass since booking
    Public Function IsManualAssigned(ByVal RestrictionID As Integer) As Boolean
        ' Returns True when at least one active assignment links RestrictionID to this entity;
        ' IsIndigent uses it to decide whether the alternate thresholds apply.
        Dim oRestrictionsAssignment As New RestrictionAssignmentList

        oRestrictionsAssignment.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, RestrictionID, EntityID)
        Return oRestrictionsAssignment.Count > 0

    End Function

    Public Function IsIndigent() As Boolean

        ' Today's date runs through the overload chain, so the balance is read as it stands now
        ' with no rollback.
        Return IsIndigent(DateNow)

    End Function

    Public Function IsIndigent(ByVal CheckDate As Date) As Boolean
        Dim objSearchAccounts As AccountList = Nothing

        ' A Nothing account list is passed on unchanged to each GetResidentAccountBalance call.
        Return IsIndigent(CheckDate, objSearchAccounts)

    End Function

    Public Function IsIndigent(ByVal CheckDate As Date, ByVal SearchAccounts As AccountList) As Boolean
        ' Adds up across all bank accounts and balance types; it is held as Integer and widened to
        ' Long only when passed to the final overload.
        Dim objBalance As Integer
        Dim objAccount As Account
        Dim objAccChanges As clDatabase.AccountChanges = Nothing
        Dim objAccChangeAccounts As AccountList = Nothing
        Dim bankAccount As BankAccount

        Globals.GlobalSettings.Log.WriteEntry("Entered IsIndigent")
        LogToLog4Net("Entered IsIndigent", EventLogType.Debug, New LogWrapper(Me.GetType()))
        ' Only the date parts are compared, so a CheckDate of today at any time uses current
        ' balances directly. For any other date the account changes since CheckDate are loaded so
        ' they can be subtracted below. Example: a current Main balance of 5000, for which
        ' GetBalanceChangeByID reports 2000, is counted as 3000.
        If CheckDate.Date = DateNow.Date Then
        Else
            objAccChanges = New clDatabase.AccountChanges
            objAccChangeAccounts = New AccountList
            objAccChanges.SinceDate = CheckDate
            objAccChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0, AccountList.AccountType.LIAB_RESIDENT_BALANCES, EntityID)
            objAccChangeAccounts.DBFindByEntityAcctNumber(True, Me, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        End If

        ' Main balances always count; the three savings types join only when their include option
        ' is on. Each type follows the same pattern: add the current balance, then, when rolling
        ' back, find that type's liability account for this bank account and subtract its change.
        ' The "If ... Then Else" form runs the Else part only when the tested object is not
        ' Nothing.
        For Each bankAccount In Globals.GlobalSettings.BankAccountsAll
            objBalance += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main, bankAccount.BankAccountID, SearchAccounts)
            If objAccChanges Is Nothing Then
            Else
                objAccount = objAccChangeAccounts.Find(AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Main, bankAccount.BankAccountID)
                ' A balance type with no matching account keeps its current balance with no
                ' rollback.
                If objAccount Is Nothing Then Else objBalance = objBalance - objAccChanges.GetBalanceChangeByID(objAccount.AccountID, objAccount.IsDebitBalance)
            End If

            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings Then
                objBalance += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, bankAccount.BankAccountID, SearchAccounts)
                If objAccChanges Is Nothing Then
                Else
                    objAccount = objAccChangeAccounts.Find(AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Savings, bankAccount.BankAccountID)
                    If objAccount Is Nothing Then Else objBalance = objBalance - objAccChanges.GetBalanceChangeByID(objAccount.AccountID, objAccount.IsDebitBalance)
                End If
            End If

            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings Then
                objBalance += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, bankAccount.BankAccountID, SearchAccounts)
                If objAccChanges Is Nothing Then
                Else
                    objAccount = objAccChangeAccounts.Find(AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, bankAccount.BankAccountID)
                    If objAccount Is Nothing Then Else objBalance = objBalance - objAccChanges.GetBalanceChangeByID(objAccount.AccountID, objAccount.IsDebitBalance)
                End If
            End If

            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeMedicalSavings Then
                objBalance += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, bankAccount.BankAccountID, SearchAccounts)
                If objAccChanges Is Nothing Then
                Else
                    objAccount = objAccChangeAccounts.Find(AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, bankAccount.BankAccountID)
                    If objAccount Is Nothing Then Else objBalance = objBalance - objAccChanges.GetBalanceChangeByID(objAccount.AccountID, objAccount.IsDebitBalance)
                End If
            End If
        Next

        Return IsIndigent(CheckDate, objBalance)

    End Function

    Public Function IsIndigent(ByVal CheckDate As Date, ByVal BalanceOnCheckDate As Long) As Boolean

        ' Starts as indigent. Every test below can only clear this flag and never set it back, so
        ' the result is the AND of all enabled tests; their order only decides which queries run.
        Dim blnIsIndigent As Boolean = True
        Dim objChecks As TransactionList = New TransactionList
        Dim objCheck As Transaction
        Dim blnUseSAF As Boolean = False
        Dim intIndigentBalance As Integer
        Dim intIndigentBookinDate As Integer
        Dim objAutoTransactions As AutoTransactionList
        ' Both totals start at zero and add up over every receipt the loop below does not skip:
        ' intTotalCredits takes each positive gross amount, and intValidReceiptCalc takes what is
        ' left of each receipt after its counted payments.
        Dim intTotalCredits As Integer
        Dim intValidReceiptCalc As Integer
        Dim objRestrictionsCheck As RestrictionCheck
        Dim objResidentRestrictions As RestrictionList


        ' In restriction-only mode the outcome rests solely on whether this resident matches the
        ' indigent restriction; when IndigentRestrictionID is not positive, no test runs and the
        ' result stays True.
        If Globals.GlobalSettings.UserOptions.UseOnlyIndigentRestriction Then
            If Globals.GlobalSettings.UserOptions.IndigentRestrictionID > 0 Then
                objResidentRestrictions = New RestrictionList
                objRestrictionsCheck = New RestrictionCheck
                objResidentRestrictions = objRestrictionsCheck.RestrictionMatches(Me)
                ' The filter narrows the matched restrictions to the configured one so Count tells
                ' whether it matched; DeactivateFilter then restores the list.
                objResidentRestrictions.ActivateFilter("RestrictionId=" & Globals.GlobalSettings.UserOptions.IndigentRestrictionID)
                If objResidentRestrictions.Count = 0 Then
                    blnIsIndigent = False
                End If
                objResidentRestrictions.DeactivateFilter()
            End If

        Else
            ' The alternate thresholds apply when an active scheduled transaction for the
            ' configured fund exists on CheckDate, or when the alternate restriction is manually
            ' assigned; either one is enough.
            If Globals.GlobalSettings.UserOptions.AltIndBalanceScheduledFundID > 0 Then
                objAutoTransactions = New AutoTransactionList
                objAutoTransactions.DBFind(AutoTransactionList.DBFindEnum.ActiveOnDateByResidentAndFund, CheckDate, EntityID, Globals.GlobalSettings.UserOptions.AltIndBalanceScheduledFundID)
                If objAutoTransactions.Count > 0 Then
                    blnUseSAF = True
                End If
            End If

            If Globals.GlobalSettings.UserOptions.AltIndBalanceRestrictionID > 0 Then
                If IsManualAssigned(Globals.GlobalSettings.UserOptions.AltIndBalanceRestrictionID) Then
                    blnUseSAF = True
                End If
            End If

            ' A balance equal to the threshold still counts as indigent; only a strictly greater
            ' balance clears the flag. Example: with a threshold of 500, a balance of 500 stays
            ' indigent and 501 does not.
            If blnUseSAF Then
                intIndigentBalance = Globals.GlobalSettings.UserOptions.AlternateIndigentBalance
                If BalanceOnCheckDate > intIndigentBalance Then
                    blnIsIndigent = False
                End If
            Else
                intIndigentBalance = Globals.GlobalSettings.UserOptions.IndigentBalance
                If BalanceOnCheckDate > intIndigentBalance Then
                    blnIsIndigent = False
                End If
            End If

            If blnIsIndigent Then
                If blnUseSAF Then
                    intIndigentBookinDate = Globals.GlobalSettings.UserOptions.AlternateIndigentBookInDays
                Else
                    intIndigentBookinDate = Globals.GlobalSettings.UserOptions.IndigentBookInDays
                End If

                ' A book-in period of zero or less turns this test off. TimeSpan.Days truncates,
                ' so with 7 days configured, a resident booked 7 days and 20 hours before
                ' CheckDate gives 7, which is not more than 7, and counts as too recent; at 8
                ' whole days the test passes.
                If intIndigentBookinDate > 0 Then
                    If CheckDate.Subtract(BookInDate).Days <= intIndigentBookinDate Then
                        blnIsIndigent = False
                    End If
                End If
            End If

            ' Any eligible commissary purchase against the default sale entity within
            ' IndigentCommissaryDays before CheckDate clears the flag; zero days turns the test
            ' off.
            If blnIsIndigent And Globals.GlobalSettings.UserOptions.IndigentCommissaryDays > 0 Then
                If TransactionList.DBCount(TransactionList.DBCountEnum.IndigentEligibleCommissaryPurchases, EntityID, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID, CheckDate.AddDays(-1 * (Globals.GlobalSettings.UserOptions.IndigentCommissaryDays)), CheckDate) > 0 Then
                    blnIsIndigent = False
                End If
            End If

            If blnIsIndigent Then
                Dim intMonthlyBalanceAmount As Integer
                Dim intMonthlyBalanceDays As Integer
                Dim dteMinCheckDate As DateTime
                Dim intMaxBalanceInDateRange As Integer

                ' The peak-balance test takes its amount and day count from the alternate or the
                ' standard options, matching the choice made for the balance threshold.
                If blnUseSAF Then
                    intMonthlyBalanceAmount = Globals.GlobalSettings.UserOptions.IndigentAltMaxPeriodBalance
                    intMonthlyBalanceDays = Globals.GlobalSettings.UserOptions.IndigentAltMaxBalanceDays
                Else
                    intMonthlyBalanceAmount = Globals.GlobalSettings.UserOptions.IndigentMaxPeriodBalance
                    intMonthlyBalanceDays = Globals.GlobalSettings.UserOptions.IndigentMaxBalanceDays
                End If

                If intMonthlyBalanceDays > 0 Then
                    ' The window runs from midnight IndigentMaxBalanceDays before CheckDate up to
                    ' CheckDate itself, and the highest primary account balance in it must not
                    ' exceed the amount. Example: with 30 days and an amount of 2000, a balance
                    ' that peaked at 2500 three weeks ago clears the flag even if it is zero now.
                    dteMinCheckDate = CheckDate.Date.Subtract(TimeSpan.FromDays(intMonthlyBalanceDays))
                    intMaxBalanceInDateRange = GetPrimaryAccount.GetMaxBalanceForRange(dteMinCheckDate, CheckDate)

                    If intMaxBalanceInDateRange > intMonthlyBalanceAmount Then
                        blnIsIndigent = False
                    End If
                End If
            End If

            ' The receipts test runs for a rolling window, a calendar window or both; the receipts
            ' loaded here feed the totals checked against IndigentMaxReceipts.
            If blnIsIndigent And (Globals.GlobalSettings.UserOptions.IndigentDays > 0 Or Globals.GlobalSettings.UserOptions.IndigentNMUseCalendarDays) Then
                If Globals.GlobalSettings.UserOptions.IndigentDays > 0 Then
                    ' Rolling window: active adds from midnight IndigentDays before CheckDate
                    ' through MaxDayDate(CheckDate).
                    objChecks.DBFind(TransactionList.DBFindEnum.ActiveAddsByEntity, EntityID, 0, CheckDate.Date.AddDays(-1 * Globals.GlobalSettings.UserOptions.IndigentDays), MaxDayDate(CheckDate))

                    ' With the hold interface on, receipts that have an AutoMagOut child are
                    ' removed. The receipt IDs are used to load their children, the children are
                    ' filtered to AutoMagOut, and the parents named by those children are copied
                    ' out of objChecks and then removed from it.
                    If Globals.GlobalSettings.UserOptions.EnableHoldInterface Then
                        Dim objAutoMagOutList As TransactionList
                        Dim objAutoMagOutListChecks As TransactionList
                        Dim objAutoMagInListChecks As TransactionList
                        Dim objAutoMagInList As TransactionList

                        objAutoMagOutList = New TransactionList
                        objAutoMagOutListChecks = New TransactionList
                        objAutoMagOutList.DBFind(True, TransactionList.DBFindEnum.TransactionsByParentTransactionIDList, objChecks.BuildTransactionIDList)
                        objAutoMagOutList.ActivateFilter("TransactionType = " & libLockdown.Transaction.TransactionType.AutoMagOut)
                        objChecks.CopyInto(objAutoMagOutListChecks.BaseDataset, "TransactionID IN " & objAutoMagOutList.BuildParentTransIDList)
                        For Each objCheck In objAutoMagOutListChecks
                            If objChecks.Contains(objCheck) Then
                                objChecks.Remove(objCheck)
                            End If
                        Next

                        objAutoMagInList = New TransactionList
                        objAutoMagInListChecks = New TransactionList

                        ' Hold releases in the same window are mapped back to money receipts and
                        ' added, skipping any whose TransactionID is already in the list so that
                        ' none is counted twice.
                        objAutoMagInList.DBFind(True, TransactionList.DBFindEnum.HoldReleasesForEntity, EntityID, 0, CheckDate.Date.AddDays(-1 * Globals.GlobalSettings.UserOptions.IndigentDays), MaxDayDate(CheckDate))
                        objAutoMagInListChecks = TransactionList.GetHoldReleasesForMoneyReceipts(objAutoMagInList, CheckDate.Date.AddDays(-1 * Globals.GlobalSettings.UserOptions.IndigentDays), MaxDayDate(CheckDate))

                        If objAutoMagInListChecks.Count > 0 Then
                            For Each objCheck In objAutoMagInListChecks
                                If objChecks.Find(objCheck.TransactionID) IsNot Nothing Then
                                Else
                                    objChecks.Add(objCheck)
                                End If
                            Next
                        End If

                    End If

                    ' Fund payments made to this entity in the window are loaded as bills; the
                    ' loop below skips any bill that carries an InvoiceID.
                    If Globals.GlobalSettings.UserOptions.IndigentIncludeFundPayments Then
                        objChecks.DBFind(False, TransactionList.DBFindEnum.ActiveBillsByPayToEntity, EntityID, 0, CheckDate.Date.AddDays(-1 * Globals.GlobalSettings.UserOptions.IndigentDays), MaxDayDate(CheckDate))
                    End If
                End If

                ' Calendar mode builds a window from the configured start and end days of the
                ' month, based on CheckDate's month. dteCalendarStartDate ends up as the later
                ' bound and dteCalendarEndDate as the earlier one, which is the order DBFind
                ' receives them in below.
                If Globals.GlobalSettings.UserOptions.IndigentNMUseCalendarDays Then
                    Dim dteCalendarEndDate As Date
                    Dim dteCalendarStartDate As Date
                    Dim dteCalendarMaxEndDate As Date

                    ' The first of the month is built from CheckDate's year and month.
                    dteCalendarStartDate = New Date(CheckDate.Year, CheckDate.Month, 1)
                    ' Moves to day IndigentNMCalendarEndDay of CheckDate's month. If that day does
                    ' not exist, the date spills into the next month, and subtracting its day
                    ' number steps back to the last day of the month. Example: end day 31 in a
                    ' 30-day month lands on the 1st of the next month, and minus 1 day gives the
                    ' 30th.
                    dteCalendarStartDate = dteCalendarStartDate.AddDays(Globals.GlobalSettings.UserOptions.IndigentNMCalendarEndDay - 1)
                    If dteCalendarStartDate.Month <> CheckDate.Month Then
                        dteCalendarStartDate = dteCalendarStartDate.AddDays(-1 * dteCalendarStartDate.Day)
                    End If
                    dteCalendarStartDate = MaxDayDate(dteCalendarStartDate)

                    ' When the start day is on or after the end day, the window must begin in the
                    ' previous month. Subtracting CheckDate's day reaches the last day of the
                    ' previous month, and subtracting that day number minus one reaches its first
                    ' day. Otherwise the window begins on the first of CheckDate's month.
                    ' dteCalendarMaxEndDate keeps that first day so the month can be checked after
                    ' the start day is added.
                    If Globals.GlobalSettings.UserOptions.IndigentNMCalendarStartDay >= Globals.GlobalSettings.UserOptions.IndigentNMCalendarEndDay Then
                        dteCalendarEndDate = CheckDate.AddDays(-1 * CheckDate.Day)
                        dteCalendarEndDate = dteCalendarEndDate.AddDays(-1 * (dteCalendarEndDate.Day - 1))
                        dteCalendarMaxEndDate = dteCalendarEndDate
                    Else
                        dteCalendarEndDate = CheckDate.AddDays(-1 * (CheckDate.Day - 1))
                        dteCalendarMaxEndDate = dteCalendarEndDate
                    End If
                    ' Adds the start day the same way as the end day, clamping to the last day of
                    ' the base month if it spills over, then drops the time part. Example: start
                    ' 25 and end 24 give the 25th of the previous month through the end of the
                    ' 24th of CheckDate's month; start 1 and end 31 give the whole of CheckDate's
                    ' month.
                    dteCalendarEndDate = dteCalendarEndDate.AddDays(Globals.GlobalSettings.UserOptions.IndigentNMCalendarStartDay - 1)
                    If dteCalendarEndDate.Month <> dteCalendarMaxEndDate.Month Then
                        dteCalendarEndDate = dteCalendarEndDate.AddDays(-1 * (dteCalendarEndDate.Day))
                    End If
                    dteCalendarEndDate = dteCalendarEndDate.Date

                    ' The window depends only on CheckDate's month, not on where CheckDate falls
                    ' within it, so with start 25 and end 24, a CheckDate on the 28th still uses
                    ' the window that ends on the 24th.
                    objChecks.DBFind(TransactionList.DBFindEnum.ActiveAddsByEntity, EntityID, 0, dteCalendarEndDate, dteCalendarStartDate)

                    ' Same hold-interface adjustment as for the rolling window, applied to the
                    ' calendar bounds.
                    If Globals.GlobalSettings.UserOptions.EnableHoldInterface Then
                        Dim objAutoMagOutList As TransactionList
                        Dim objAutoMagOutListChecks As TransactionList
                        Dim objAutoMagInListChecks As TransactionList
                        Dim objAutoMagInList As TransactionList
                        objAutoMagOutList = New TransactionList
                        objAutoMagOutListChecks = New TransactionList
                        objAutoMagOutList.DBFind(True, TransactionList.DBFindEnum.TransactionsByParentTransactionIDList, objChecks.BuildTransactionIDList)
                        objAutoMagOutList.ActivateFilter("TransactionType = " & libLockdown.Transaction.TransactionType.AutoMagOut)
                        objChecks.CopyInto(objAutoMagOutListChecks.BaseDataset, "TransactionID IN " & objAutoMagOutList.BuildParentTransIDList)
                        For Each objCheck In objAutoMagOutListChecks
                            If objChecks.Contains(objCheck) Then
                                objChecks.Remove(objCheck)
                            End If
                        Next
                        objAutoMagInList = New TransactionList
                        objAutoMagInListChecks = New TransactionList
                        objAutoMagInList.DBFind(True, TransactionList.DBFindEnum.HoldReleasesForEntity, EntityID, 0, dteCalendarEndDate, dteCalendarStartDate)
                        objAutoMagInListChecks = TransactionList.GetHoldReleasesForMoneyReceipts(objAutoMagInList, dteCalendarEndDate, dteCalendarStartDate)
                        If objAutoMagInListChecks.Count > 0 Then
                            For Each objCheck In objAutoMagInListChecks
                                If objChecks.Find(objCheck.TransactionID) IsNot Nothing Then
                                Else
                                    objChecks.Add(objCheck)
                                End If
                            Next
                        End If
                    End If
                    ' Fund payments to this entity within the calendar window are loaded as in the
                    ' rolling case.
                    If Globals.GlobalSettings.UserOptions.IndigentIncludeFundPayments Then
                        objChecks.DBFind(False, TransactionList.DBFindEnum.ActiveBillsByPayToEntity, EntityID, 0, dteCalendarEndDate, dteCalendarStartDate)
                    End If

                End If

                ' The filter limits both the Count check and the loop below to receipts on the
                ' primary bank account.
                If Globals.GlobalSettings.UserOptions.IndigentMaxReceiptsPrimaryAccountOnly Then
                    objChecks.ActivateFilter("BankAccountID = " & PrimaryBankAccountID)
                End If

                ' With no receipts the flag is left as it is. With receipts but neither
                ' IndigentNMIgnoreDebtPayments set nor a positive IndigentMaxReceipts, any receipt
                ' at all clears the flag.
                If objChecks.Count > 0 Then

                    If Globals.GlobalSettings.UserOptions.IndigentNMIgnoreDebtPayments Or Globals.GlobalSettings.UserOptions.IndigentMaxReceipts > 0 Then
                        Dim objChildChecksOfTransaction As TransactionList
                        Dim objHoldChecks As TransactionList
                        Dim objPeriodChecksCheck As Transaction
                        Dim blnIsValidAddWithValidChildPayment As Boolean
                        Dim intTotalPaymentsMade As Integer
                        objChildChecksOfTransaction = New TransactionList
                        objHoldChecks = New TransactionList
                        ' For each receipt, the payment total and the skip flag are reset. A
                        ' hold-interface Add that has a hold, or a Bill tied to an invoice, is
                        ' skipped entirely and adds to neither total.
                        For Each objCheck In objChecks
                            intTotalPaymentsMade = 0
                            blnIsValidAddWithValidChildPayment = False
                            If Globals.GlobalSettings.UserOptions.EnableHoldInterface And objCheck.Type = libLockdown.Transaction.TransactionType.Add Then
                                objHoldChecks.DBFind(True, TransactionList.DBFindEnum.HoldForAddTransaction, objCheck.TransactionID)
                                If objHoldChecks.Count > 0 Then
                                    blnIsValidAddWithValidChildPayment = True
                                Else
                                    blnIsValidAddWithValidChildPayment = False
                                End If
                            End If

                            If objCheck.Type = libLockdown.Transaction.TransactionType.Bill And objCheck.InvoiceID > 0 Then
                                blnIsValidAddWithValidChildPayment = True
                            End If

                            If Not blnIsValidAddWithValidChildPayment Then

                                If objCheck.ClrAmount > 0 Then
                                    intTotalCredits = intTotalCredits + objCheck.ClrAmount
                                End If
                                objChildChecksOfTransaction.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, objCheck.TransactionID)
                                ' Each non-voided child that is a bill payment counts as a payment
                                ' made from this receipt. So does a Bill whose BillType lies in
                                ' the AdminAllocation to MedicalAllocation range, other than
                                ' CommissionCredit; the range test relies on the numeric order of
                                ' BillTypeEnum.
                                For Each objPeriodChecksCheck In objChildChecksOfTransaction
                                    If objPeriodChecksCheck.IsVoided Then
                                    Else
                                        ' When fund payments are included, children whose
                                        ' OrigTransactionID points back to this receipt or is zero
                                        ' are skipped. The GoTo lands on the label just before
                                        ' Next, so it acts as Continue For.
                                        If Globals.GlobalSettings.UserOptions.IndigentIncludeFundPayments Then
                                            If objPeriodChecksCheck.OrigTransactionID <> 0 Then
                                                If objPeriodChecksCheck.OrigTransactionID = objCheck.TransactionID Then
                                                    GoTo NextCheck 'skip fund payments that originated from this RVP
                                                End If
                                            Else
                                                GoTo NextCheck 'skip fund payments to comm fund that are to payback comm credit..
                                            End If
                                        End If

                                        If objPeriodChecksCheck.Type = libLockdown.Transaction.TransactionType.BillPayment OrElse ((objPeriodChecksCheck.BillType >= libLockdown.Transaction.BillTypeEnum.AdminAllocation AndAlso objPeriodChecksCheck.BillType <= libLockdown.Transaction.BillTypeEnum.MedicalAllocation) AndAlso objPeriodChecksCheck.BillType <> libLockdown.Transaction.BillTypeEnum.CommissionCredit And objPeriodChecksCheck.Type = libLockdown.Transaction.TransactionType.Bill) Then
                                            intTotalPaymentsMade = intTotalPaymentsMade + objPeriodChecksCheck.ClrAmount
                                        End If
                                    End If

NextCheck:
                                Next
                                ' Only a positive remainder counts, so an over-paid receipt adds
                                ' nothing rather than lowering the total. Example: a 10000 receipt
                                ' with counted payments of 3000 and 2000 adds 5000; with 12000 of
                                ' payments it adds 0.
                                If objCheck.ClrAmount - intTotalPaymentsMade > 0 Then
                                    intValidReceiptCalc = intValidReceiptCalc + (objCheck.ClrAmount - intTotalPaymentsMade)
                                End If
                            End If

                        Next

                        ' IndigentNMIgnoreDebtPayments compares the net remainder total with
                        ' IndigentMaxReceipts; otherwise the gross credit total is compared. A
                        ' total equal to the limit still counts as indigent.
                        If Globals.GlobalSettings.UserOptions.IndigentNMIgnoreDebtPayments Then
                            If intValidReceiptCalc > Globals.GlobalSettings.UserOptions.IndigentMaxReceipts Then
                                blnIsIndigent = False
                            End If
                        Else
                            If intTotalCredits > Globals.GlobalSettings.UserOptions.IndigentMaxReceipts Then
                                blnIsIndigent = False
                            End If
                        End If
                    Else
                        blnIsIndigent = False
                    End If

                End If
            End If

            ' Outside restriction-only mode, a configured indigent restriction is a final
            ' requirement: a resident who passed every other test is still not indigent unless the
            ' restriction matches.
            If blnIsIndigent Then
                If Globals.GlobalSettings.UserOptions.IndigentRestrictionID > 0 Then
                    objResidentRestrictions = New RestrictionList
                    objRestrictionsCheck = New RestrictionCheck
                    objResidentRestrictions = objRestrictionsCheck.RestrictionMatches(Me)
                    objResidentRestrictions.ActivateFilter("RestrictionId=" & Globals.GlobalSettings.UserOptions.IndigentRestrictionID)
                    If objResidentRestrictions.Count = 0 Then
                        blnIsIndigent = False
                    End If
                    objResidentRestrictions.DeactivateFilter()
                End If
            End If
        End If

        Globals.GlobalSettings.Log.WriteEntry("Exit IsIndigent")
        LogToLog4Net("Exit IsIndigent", EventLogType.Debug, New LogWrapper(Me.GetType()))
        Return blnIsIndigent

    End Function


    Public Function CreateProperty(ByVal ItemDescription As String, ByVal Amount As Long, ByVal PropertyGroup As Integer, ByVal DateReceived As Date, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal ItemNumber As String, Optional ByRef ResidentPropertyList As ResidentPropertyList = Nothing, Optional ByVal BatchNo As String = "", Optional ByVal isImport As Boolean = False, Optional ByVal Condition As ResidentProperty.PropertyCondition = ResidentProperty.PropertyCondition.Average, Optional ByVal VendorEntityID As Integer = 0, Optional ByVal Qty As Integer = 1, Optional ByVal InventoryLocationEntityID As Integer = 0, Optional GUIDReceiveBatch As Guid = Nothing, Optional GUIDFacilityReceiveBatch As Guid = Nothing) As Boolean

        Dim oResidentProperty As ResidentProperty
        Dim oResidentPropertyList As ResidentPropertyList
        Dim oPropertyGroup As PropertyGroup
        Dim oPropertyGroupList As PropertyGroupList
        Dim intRowCount As Integer
        Dim blnIsSuccess As Boolean

        ' When closed residents are locked, an inactive resident fails before any transaction is
        ' joined, so there is nothing to roll back.
        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents = True Then
            If Me.IsActive = False Then Throw New Exception("Resident " & DisplayNameID & " is inactive.  To perform any transactions you must first re-open the resident's account.")
        End If

        Try

            ' Everything after this joins the shared database transaction, which is committed at
            ' the end or rolled back in the handlers.
            Globals.GlobalSettings.Database.JoinTransaction()
            oPropertyGroupList = New PropertyGroupList
            oPropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.ByID, PropertyGroup)
            ' ResidentPropertyList is ByRef. A caller passing Nothing gets back the list the new
            ' items were created in, and a caller's own list is used both to create items and for
            ' the import reactivation lookup below.
            If ResidentPropertyList Is Nothing Then
                ResidentPropertyList = New ResidentPropertyList
            End If
            ' If the group ID is not found, nothing is created; the transaction is still committed
            ' and the method returns False.
            If oPropertyGroupList.Count > 0 Then

                oResidentPropertyList = New ResidentPropertyList
                oPropertyGroup = oPropertyGroupList.Item(0)
                ' Loads existing items in the group with the same ItemNumber at the given
                ' inventory location; these are the possible clashes.
                oResidentPropertyList.DBFind(True, libLockdown.ResidentPropertyList.DBFindEnum.ByGroupIDAndItemNumber, oPropertyGroup.PropertyGroupID, ItemNumber, InventoryLocationEntityID)

                ' A group that forbids duplicates cannot take more than one copy of a non-blank
                ' item number, since every copy would share that number.
                If Not oPropertyGroup.AllowDuplicates And Qty > 1 And Not ItemNumber.Trim = "" Then Throw New UniquePropertyQuanityException

                oResidentPropertyList.ActivateFilter("GUIDReference not like '" & Guid.Empty.ToString & "'")
                ' Only rows that pass the filter above count as clashes. Items are created when
                ' the group allows duplicates, when no existing item clashes, or when the item
                ' number is blank.
                If oPropertyGroup.AllowDuplicates OrElse (Not oPropertyGroup.AllowDuplicates AndAlso Not oResidentPropertyList.Count >= 1) OrElse ItemNumber.Trim = "" Then
                    ' Each of the Qty copies is created, saved with DBNew and then assigned to
                    ' this entity; a Qty below 1 creates nothing yet still reports success.
                    ' OriginalValue keeps the first Amount.
                    For intRowCount = 1 To Qty
                        oResidentProperty = ResidentPropertyList.NewResidentProperty
                        oResidentProperty.ItemDescription = ItemDescription
                        oResidentProperty.Amount = Amount
                        oResidentProperty.OriginalValue = CInt(Amount)
                        oResidentProperty.PropertyGroupID = PropertyGroup
                        oResidentProperty.ItemNumber = ItemNumber
                        oResidentProperty.DateFacilityReceived = DateReceived
                        oResidentProperty.Location1 = Location1
                        oResidentProperty.Location2 = Location2
                        oResidentProperty.Location3 = Location3
                        oResidentProperty.Comment = Comment
                        oResidentProperty.IsActive = True
                        oResidentProperty.BatchNumber = BatchNo
                        oResidentProperty.Condition = Condition
                        oResidentProperty.VendorEntityID = VendorEntityID
                        oResidentProperty.InventoryEntityID = InventoryLocationEntityID
                        oResidentProperty.GUIDFacilityReceiveBatch = GUIDFacilityReceiveBatch.ToString
                        oResidentProperty.DBNew()


                        oResidentProperty.Assign(Me.EntityID, DateReceived, "", GUIDReceiveBatch)
                    Next
                    blnIsSuccess = True
                Else
                    ' Outside import a clash is an error. On import, an inactive item with the
                    ' same number in the caller's ResidentPropertyList is updated, reactivated and
                    ' reassigned; if there is none, nothing changes and False is returned.
                    If isImport = False Then
                        Throw New DuplicatePropertyItemNumberException
                    End If

                    If ResidentPropertyList.Find(ItemNumber) IsNot Nothing AndAlso ResidentPropertyList.Find(ItemNumber).IsActive = False Then
                        oResidentProperty = ResidentPropertyList.Find(ItemNumber)
                        If oResidentProperty Is Nothing Then
                        Else
                            oResidentProperty.ItemDescription = ItemDescription
                            oResidentProperty.Amount = CInt(Amount)
                            oResidentProperty.PropertyGroupID = PropertyGroup
                            oResidentProperty.ItemNumber = ItemNumber
                            ' Reactivation stamps DateReceived with the current clock, while the
                            ' assignment below uses the DateReceived argument.
                            oResidentProperty.DateReceived = Date.Now
                            oResidentProperty.Location1 = Location1
                            oResidentProperty.Location2 = Location2
                            oResidentProperty.Location3 = Location3
                            oResidentProperty.Comment = Comment
                            oResidentProperty.Condition = Condition
                            oResidentProperty.IsActive = True
                            oResidentProperty.VendorEntityID = VendorEntityID
                            oResidentProperty.OriginalValue = oResidentProperty.Amount
                            oResidentProperty.UpdateProperty()
                            oResidentProperty.Assign(Me.EntityID, DateReceived, "", GUIDReceiveBatch)
                            blnIsSuccess = True

                        End If

                    End If

                End If
            End If
            Globals.GlobalSettings.Database.CommitTransaction()

        Catch e As DuplicatePropertyItemNumberException
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw New Exception(e.Message)
        Catch e As UniquePropertyQuanityException
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw New Exception(e.Message)
        Catch e As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw New Exception(e.ToString)

        End Try

        Return blnIsSuccess


    End Function

    Public Function CreateMultipleProperties(ByVal ResidentProperties As ResidentPropertyList, ByVal BatchNo As String, ByVal isImport As Boolean, SignatureGUID As Guid, ByVal Comment As String, GUIDReceiveBatch As Guid, GUIDFacilityReceiveBatch As Guid) As Boolean

        Dim oResidentProperty As ResidentProperty
        Dim oResidentPropertyList As ResidentPropertyList
        Dim oPropertyNew As ResidentProperty
        Dim oPropertyGroup As PropertyGroup
        Dim oPropertyGroupList As PropertyGroupList
        ' One timestamp is taken up front, so every item created in this call shares the same
        ' received date.
        Dim dteDateReceived As Date = DateNow

        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents = True Then
            If Me.IsActive = False Then Throw New Exception("Resident " & Me.DisplayNameID & " is inactive.  To perform any transactions you must first re-open the resident's account.")
        End If

        ' Unlike CreateProperty, this method neither joins nor commits the database transaction
        ' itself; any failure passes to the caller.
        Try

            oResidentPropertyList = New ResidentPropertyList
            oPropertyGroupList = New PropertyGroupList
            ' All active groups and all of this entity's existing items are loaded once and reused
            ' for each incoming item.
            oPropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)
            oResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityID, Me.EntityID, 0)

            For Each oResidentProperty In ResidentProperties
                oPropertyGroup = oPropertyGroupList.Find(oResidentProperty.PropertyGroupID)

                ' Single quotes in the item number are doubled so the value stays a valid literal
                ' inside the filter expression; only active items in the same group count as
                ' clashes.
                oResidentPropertyList.ActivateFilter("PropertyGroupID = " & oPropertyGroup.PropertyGroupID & " AND ItemNumber = '" & Replace(oResidentProperty.ItemNumber, "'", "''") & "' AND IsActive = 1")

                If oPropertyGroup.AllowDuplicates OrElse (Not oPropertyGroup.AllowDuplicates AndAlso Not oResidentPropertyList.Count >= 1) OrElse oResidentProperty.ItemNumber.Trim = "" Then
                    ' A new item is built from the incoming one rather than the incoming object
                    ' itself being saved; it is then saved and assigned to this entity.
                    oPropertyNew = New ResidentProperty
                    oPropertyNew.ItemDescription = oResidentProperty.ItemDescription
                    oPropertyNew.Amount = oResidentProperty.Amount
                    oPropertyNew.PropertyGroupID = oResidentProperty.PropertyGroupID
                    oPropertyNew.ItemNumber = oResidentProperty.ItemNumber
                    oPropertyNew.Location1 = oResidentProperty.Location1
                    oPropertyNew.Location2 = oResidentProperty.Location2
                    oPropertyNew.Location3 = oResidentProperty.Location3
                    oPropertyNew.Comment = oResidentProperty.Comment
                    oPropertyNew.IsActive = True
                    oPropertyNew.BatchNumber = oResidentProperty.BatchNumber
                    oPropertyNew.Condition = oResidentProperty.Condition
                    oPropertyNew.GUIDFacilityReceiveBatch = GUIDFacilityReceiveBatch.ToString
                    oPropertyNew.DateFacilityReceived = dteDateReceived
                    oPropertyNew.DBNew()
                    oPropertyNew.Assign(Me.EntityID, dteDateReceived, "", GUIDReceiveBatch)

                Else
                    ' On import a clash is not an error. An item the list reports as inactive is
                    ' updated and reassigned, taking its comment from the Comment argument rather
                    ' than from the incoming item.
                    If isImport = False Then
                        Throw New Exception("Property " & oResidentProperty.ItemDescription & " and another property item have the same item number, please change the item number and try again.")
                    End If
                    If oResidentPropertyList.Find(oResidentProperty.ItemNumber).IsActive = False Then
                        oPropertyNew = oResidentPropertyList.Find(oResidentProperty.ItemNumber)
                        If oPropertyNew Is Nothing Then
                        Else
                            oPropertyNew.ItemDescription = oResidentProperty.ItemDescription
                            oPropertyNew.Amount = oResidentProperty.Amount
                            oPropertyNew.PropertyGroupID = oResidentProperty.PropertyGroupID
                            oPropertyNew.ItemNumber = oResidentProperty.ItemNumber
                            oPropertyNew.Location1 = oResidentProperty.Location1
                            oPropertyNew.Location2 = oResidentProperty.Location2
                            oPropertyNew.Location3 = oResidentProperty.Location3
                            oPropertyNew.Comment = Comment
                            oPropertyNew.Condition = oResidentProperty.Condition
                            oPropertyNew.IsActive = True
                            oPropertyNew.UpdateProperty()
                            oPropertyNew.Assign(Me.EntityID, dteDateReceived, "", GUIDReceiveBatch)
                        End If
                    End If

                End If
            Next
        Catch e As Exception
            Throw e
        End Try

        Return True

    End Function

    Public Function CreatePropertyFromKit(ByVal Kit As PropertyKit, ByVal DateReceived As Date, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByRef ResidentPropertyList As ResidentPropertyList, ByVal BatchNo As String, ByVal isImport As Boolean, GUIDReceiveBatch As Guid, GUIDFacilityReceiveBatch As Guid) As Boolean
        ' Kit items are loaded before the transaction is joined.
        Kit.LoadPropertyKitItems()

        Dim objPropertyKitItemList As PropertyKitItemList
        objPropertyKitItemList = New PropertyKitItemList
        objPropertyKitItemList = Kit.PropertyKitItems

        Try
            Globals.GlobalSettings.Database.JoinTransaction()

            Dim objPropertyKitItem As PropertyKitItem
            Dim objResidentPropertyList As ResidentPropertyList
            Dim objResidentProperty As ResidentProperty

            Dim objFinancialEntityList As FinancialEntityList
            objFinancialEntityList = New FinancialEntityList
            objFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)

            ' Inventory-tracked groups take existing unassigned items from the kit item's
            ' inventory location and assign the first Qty of them to this entity. Other groups
            ' create new items through CreateProperty with the kit item's values and an Average
            ' condition.
            For Each objPropertyKitItem In objPropertyKitItemList
                objResidentPropertyList = New ResidentPropertyList
                If objPropertyKitItem.Group.IsInventoryTracked = True Then
                    objResidentPropertyList.DBFind(True, libLockdown.ResidentPropertyList.DBFindEnum.AllUnassignedByGroup, objPropertyKitItem.GroupID, 0, objPropertyKitItem.InventoryEntityID)
                    objResidentProperty = objResidentPropertyList.Item(0)

                    For intItemIndex As Integer = 0 To objPropertyKitItem.Qty - 1
                        objResidentProperty = objResidentPropertyList.Item(intItemIndex)
                        objResidentProperty.Assign(EntityID, DateReceived, Comment, GUIDReceiveBatch)
                    Next
                Else
                    ' CreateProperty's result is not checked, so a kit item whose group is not
                    ' found adds nothing and does not stop the kit. CreateProperty joins and
                    ' commits on its own, inside the transaction joined here.
                    CreateProperty(objPropertyKitItem.ItemDescription, objPropertyKitItem.Amount, objPropertyKitItem.GroupID, DateReceived, Comment, Location1, Location2, Location3, objPropertyKitItem.ItemNumber, ResidentPropertyList, BatchNo, isImport, ResidentProperty.PropertyCondition.Average, objPropertyKitItem.VendorEntityID, objPropertyKitItem.Qty, objPropertyKitItem.InventoryEntityID, GUIDReceiveBatch, GUIDFacilityReceiveBatch)
                End If


            Next

            Globals.GlobalSettings.Database.CommitTransaction()

        Catch e As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw e
        End Try

        Return True



    End Function

    Public Function ReceiveAndBill(ByVal Amount As Long, ByVal Comment As String, ByVal AddType As Transaction.AddTypeEnum, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, ByVal PayToEntity As FinancialEntity, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime) As Long
        ' Forwards with Nothing for SignatureGUID and GCNumber.
        Return ReceiveAndBill(Amount, Comment, AddType, OverrideCashDrawerID, Detail, Number, Depositor, DepositorAddress, PayToEntity, DateWritten, DatePosted, Nothing, Nothing)
    End Function

    Public Function ReceiveAndBill(ByVal Amount As Long, ByVal Comment As String, ByVal AddType As Transaction.AddTypeEnum, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail,
                                   ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, ByVal PayToEntity As FinancialEntity,
                                   ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, SignatureGUID As Guid, GCNumber As String) As Long
        ' Forwards to the longer overload with an empty string and a new DepositorDetails for the
        ' remaining parameters.
        Return ReceiveAndBill(Amount, Comment, AddType, OverrideCashDrawerID, Detail, Number, Depositor, DepositorAddress, PayToEntity, DateWritten, DatePosted, SignatureGUID, GCNumber, "", New DepositorDetails())
    End Function

End Class
