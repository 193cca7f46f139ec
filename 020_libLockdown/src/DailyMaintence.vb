' Runs a site's once-a-day maintenance pass. Start runs only when three things hold: no database
' transaction is open (unless the caller bypasses that check), the stored last-maintenance date is
' before today, and, for form callers, the hour is 3 or later. It then calls each private step in
' a fixed order and stamps today as done. Most steps catch their own exceptions and return an
' error text, empty on success, which Start joins into one result, so a failing step does not stop
' the others. Many steps also check a user option and a stored last-run value in
' GlobalSettings.UserOptions, so they act only when enabled and due. Steps that post financial
' records join the shared GlobalSettings.Database transaction and commit or roll it back
' themselves.
#Region " Module Imports "
Imports System.Data.SqlClient
Imports libLockdown.LockdownTransactionsWeb
#End Region

#Region " Daily Maintence "

''' <summary>
''' Declares no fields. All state read or written lives in GlobalSettings, so any instance behaves
''' the same and a new one can be created for each call.
''' </summary>
Public Class DailyMaintence
    ''' <summary>
    ''' Passes Form1Called as False, so the hour check in the main overload never blocks this
    ''' caller.
    ''' </summary>
    Public Function Start(BypassTransactionCheck As Boolean) As String
        Return Start(BypassTransactionCheck, False)
    End Function

    ''' <summary>
    ''' Returns the concatenated error texts of the steps. The result is empty when nothing failed,
    ''' and also when the pass was skipped because it was not due.
    ''' </summary>
    Public Function Start(ByPassTransactionCheck As Boolean, Form1Called As Boolean) As String
        Dim Results As String = ""
        Try
            ' Uses Or, not OrElse, so both sides are evaluated. The pass starts only when no outer
            ' transaction is open, because several steps commit or roll back through
            ' JoinTransaction themselves; ByPassTransactionCheck lets a caller run it regardless.
            If GlobalSettings.Database.TransactionDepth = 0 Or ByPassTransactionCheck Then
                ' Limits the pass to once per calendar day. LastDailyMaintenance is written only
                ' at the end of the pass, so an exception that escapes a step leaves it unchanged
                ' and the whole pass can run again on the next call.
                If GlobalSettings.System.LastDailyMaintenance < DateToday() Then
                    ' Form callers run only from 3 AM on. At 02:59 nothing happens; at 03:00 the
                    ' pass runs. For any other caller, Form1Called is False and the hour is never
                    ' checked.
                    If Not Form1Called OrElse Not DateTime.Now.Hour < 3 Then
                        ' Runs before the billing steps, so their later queries for active
                        ' restriction assignments no longer see the ones removed here.
                        Results &= RemoveExpiredRestrictions()
                        ' Runs before ProcessAutoTransactions. Auto transactions that it creates
                        ' or deactivates are therefore already written when the due auto
                        ' transactions are loaded next.
                        Results &= ProcessAutoRestrictionBills()
                        Results &= ProcessAutoTransactions()
                        Results &= WriteOffOldDebt()
                        Results &= RemoveExpiredHolds()
                        If GlobalSettings.UserOptions.AutomaticRestitutionWriteoff Then
                            Results &= RemoveRestitutionDebt()
                        End If
                        If GlobalSettings.UserOptions.CloseCashDrawersDaily = True Then
                            Results &= AutoCloseCashDrawers()
                        End If
                        ' File transfer history is cleared at most once in any 21-day span.
                        ' ClearFileTransferHistory returns no text, so its failures reach only the
                        ' event log and never this result; on failure the stamp stays old and the
                        ' cleanup is tried again on the next pass.
                        If GlobalSettings.UserOptions.LastTransferHistoryCleanup < DateNow.Subtract(New TimeSpan(21, 0, 0, 0)) Then
                            ClearFileTransferHistory()
                        End If
                        Results &= ICSEnforcerExport()
                        Results &= RentaNexExport()
                        Results &= GTLVACIExport()
                        Results &= RelianceSync()
                        Results &= WeltarexFullSync()
                        ' CysariaFullSync starts a background thread and returns at once. The
                        ' sync may still be running when the later steps and the
                        ' LastDailyMaintenance update happen.
                        Results &= CysariaFullSync()
                        Results &= CalbemexFullSync()
                        Results &= TurnkeySync()
                        Results &= ComAppSync()
                        Results &= CSGSync()
                        Results &= PromoteJobs()
                        Results &= AutoReconcileDebitTransactions()
                        Results &= BillWRDebitCardInmates()
                        Results &= ProcessPaymentPlans()
                        ' The export also applies its own weekly check inside PayMyJailerExport,
                        ' so enabling it here does not mean a file is written every day.
                        If GlobalSettings.UserOptions.DebtExportFormat = modMisc.DebtExportFormat.PMJ AndAlso GlobalSettings.UserOptions.DebtTransferExportEnabled Then
                            Results &= PayMyJailerExport()
                        End If
                        Results &= ProcessSpillmanImport()
                        Results &= TerminateActiveJobAssignments()
                        Results &= UploadLockdownVersion()
                        Results &= DeleteOldData()
                        Results &= ClearExpiredSharedDocs()
                        Results &= CleanupCorrectTekArchive()
                        Results &= MoneyGramDailyResidentExport()
                        Results &= RunPerformanceIndexes()
                        Results &= PerformSQLStatsUpdate()
                        Results &= CleanUpPhoneTimeRefundRetries()
                        If GlobalSettings.UserOptions.ICSWebServiceSyncEnabled Then
                            Results &= ICSWebServiceSync()
                        End If
                        ' Stamped even when steps put error text into Results. A step that
                        ' reported a failure is therefore not retried until the next day's pass.
                        GlobalSettings.System.LastDailyMaintenance = DateToday()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Reached only for exceptions that no step catches itself. The stamp above is skipped
            ' in that case, so the next call repeats the whole pass.
            Results &= ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Public so it can run outside Start. All expired shared documents are deleted inside one
    ''' joined transaction, so either every deletion commits or, on any exception, all are rolled
    ''' back and the error text is returned.
    ''' </summary>
    Public Function ClearExpiredSharedDocs() As String
        Dim Results As String = ""
        Try
            Dim DocumentList As New SharedDocumentList
            DocumentList.DBFind(SharedDocumentList.DBFindEnum.ByExpired, Nothing)

            ' Joined before the loop and committed after it, so a failure on any document also
            ' undoes the deletions already made for earlier documents.
            GlobalSettings.Database.JoinTransaction()
            For Each Document As SharedDocument In DocumentList
                Document.Delete()
                Document.DBUpdate()
            Next
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Results &= String.Format("ClearExpiredSharedDocs: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function


#Region " ATM "

    ''' <summary>
    ''' Public entry point that reruns only the auto transaction step. It skips every check made in
    ''' Start, so it runs regardless of the transaction depth, the hour and LastDailyMaintenance.
    ''' </summary>
    Public Function ProcessAutoTransactionsRetry() As String
        Return ProcessAutoTransactions()
    End Function

    ''' <summary>
    ''' Writes the debt collection CSV export. It runs only when Start finds that format and export
    ''' enabled, at least seven days have passed since LastPayMyJailerExport, and
    ''' PayMyJailerOnlyNewDebts is off.
    ''' </summary>
    Private Function PayMyJailerExport() As String
        Dim Results As String = ""
        Try

            ' With the last export stamped on a Monday, the next one runs on the following Monday
            ' or on the first pass after it.
            If GlobalSettings.UserOptions.LastPayMyJailerExport.AddDays(7) <= Date.Today AndAlso Not GlobalSettings.UserOptions.PayMyJailerOnlyNewDebts Then
                Dim x As New PayMyJailerExport
                Dim AccountList As New AccountList
                Dim fel As New FinancialEntityList
                Dim fn As String
                Dim rl As New RestrictionList
                Dim pmj As PayMyJailerExport
                Dim sAcctNum As String
                Dim exccludedEntityList As New FinancialEntityList

                ' Loads the configured resident restriction. Inactive residents who carry it are
                ' passed to the export as excluded entities.
                rl.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PayMyJailerResidentRestrictionID)
                ' Timestamp goes down to milliseconds, giving for example PMJ_ followed by
                ' MMddyyyyHHmmssfff and .csv, so two exports in the same second still get distinct
                ' names.
                fn = "PMJ_" & DateTime.Now.ToString("MMddyyyyHHmmssfff") & ".csv"

                ' Looks up the debt collection fund only to read its LedgerReference. That value
                ' then serves as the sub-account number for both the account query and the
                ' resident query. If the fund is missing, fel(0) throws and the Catch reports it.
                fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebtCollectionFundID)
                sAcctNum = fel(0).LedgerReference

                pmj = New PayMyJailerExport
                pmj.FileName = IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, fn)

                AccountList.DBFind(True, AccountList.DBFindEnum.AllDebtAccountsBySubAccount, sAcctNum, AccountList.AccountType.ASSET_RESIDENT_DEBT, False, Nothing)

                ' When no restriction is found, EntitiesExcluded is set to Nothing rather than to
                ' an empty list.
                If rl IsNot Nothing AndAlso rl.Count > 0 Then
                    exccludedEntityList.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.InactiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, rl, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                Else
                    exccludedEntityList = Nothing
                End If
                pmj.EntitiesExcluded = exccludedEntityList

                ' The same list object, fel, is queried again and now supplies the residents with
                ' debt under that sub-account.
                fel.DBFind(True, FinancialEntityList.DBFindEnum.AllResidentsWithDebtBySubAccount, sAcctNum)
                pmj.Entities = fel

                pmj.Export(AccountList)
                ' Stamped only after Export returns, so a failed export keeps the old date and is
                ' tried again on the next daily pass.
                GlobalSettings.UserOptions.LastPayMyJailerExport = Date.Today
            End If

        Catch ex As Exception
            Results &= String.Format("PayMyJailerExport: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Bills a weekly work release debit fee for each active resident matched by the configured
    ''' restriction. All fee lines go into one combo bill transaction whose comment ends with the
    ''' total. Everything runs inside one joined transaction, so any exception rolls back the whole
    ''' week's billing.
    ''' </summary>
    Private Function BillWRDebitCardInmates() As String
        Dim Results As String = ""
        Dim rlist As New RestrictionList
        Dim RestResident As Restriction
        Dim RestrictionRulelist As New RestrictionRuleList
        Dim WRRestRule As RestrictionRule
        Dim RestrictionAssignments As New RestrictionAssignmentList
        Dim RestrictionAssign As RestrictionAssignment
        Dim ResidentsList As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim BillTo As FinancialEntity
        Dim Fund As FinancialEntity
        Dim SkipResident As Boolean
        Dim TotalWRFee As Integer = 0
        Dim WRDebitCardTransaction As Transaction
        Try
            ' Joined even when the option is off, in which case the empty transaction is simply
            ' committed at the end.
            GlobalSettings.Database.JoinTransaction()
            'Exit out if the option is not enabled or there is no restriction selected
            If GlobalSettings.UserOptions.DebitWorkReleaseEnabled AndAlso GlobalSettings.UserOptions.WRDebitCardBillingRestriction > 0 Then
                BillTo = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WRDebitCardBillingFund)
                ' A missing pay-to fund throws before anything is written; the Catch rolls back
                ' and reports the message.
                If BillTo Is Nothing Then Throw New Exception("Please select the fund to pay the WR fees to.")
                ' Runs on a Sunday whose date is later than the last bill, or when the last bill
                ' is more than seven days old and is not the 1/1/1900 unset marker. Example:
                ' LastWRDebitCardBill is last Sunday at 10:00. This Sunday at midnight is later,
                ' so billing runs and the stamp moves to this Sunday at 10:00. A second pass today
                ' then sees midnight not later than 10:00 and skips. While the stamp is unset,
                ' only the Sunday clause can start billing.
                If (DateTime.Now.DayOfWeek = DayOfWeek.Sunday AndAlso (CDate(DateTime.Now.ToShortDateString) > GlobalSettings.UserOptions.LastWRDebitCardBill)) OrElse (DateTime.Now.AddDays(-7) > GlobalSettings.UserOptions.LastWRDebitCardBill AndAlso GlobalSettings.UserOptions.LastWRDebitCardBill > #1/1/1900#) Then
                    'Run on a Sunday, or when more than a week has passed since the last run
                    WRDebitCardTransaction = New Transaction
                    WRDebitCardTransaction.Type = Transaction.TransactionType.ComboTransaction
                    WRDebitCardTransaction.ComboType = Transaction.ComboTypeEnum.BillCombo
                    WRDebitCardTransaction.DateWritten = DateNow
                    WRDebitCardTransaction.DatePosted = DateNow
                    WRDebitCardTransaction.CommentOrig = String.Format("Work Release Debit Fees for the week of {0}.", DateTime.Now.ToShortDateString)
                    ' Created in the database before any lines, so each BillInternal call below
                    ' can attach its line to this transaction.
                    WRDebitCardTransaction.DBNew()
                    rlist.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.WRDebitCardBillingRestriction)
                    ' Item(0) throws when the configured restriction ID is not found, which rolls
                    ' back the header created above.
                    RestResident = rlist.Item(0)

                    ResidentsList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                    ' Both lists are cleared first. A restriction that is only auto-assigned then
                    ' has no assignment rows, and one that is only manually assigned has no rules.
                    RestrictionRulelist.Clear()
                    RestrictionAssignments.Clear()
                    If RestResident.IsAutoAssign Then
                        RestrictionRulelist.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, RestResident.RestrictionID)
                    End If
                    If RestResident.IsManualAssign Then
                        RestrictionAssignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, RestResident.RestrictionID)
                    End If
                    For Each Resident In ResidentsList
                        SkipResident = False
                        ' An inactive restriction matches nobody, so no resident is billed and the
                        ' total stays 0.
                        If RestResident.IsActive Then
                            ' Narrows the assignments to this resident. A manual assignment is
                            ' enough to match; the rules are checked only when there is none.
                            RestrictionAssignments.ActivateFilter("EntityID = " & Resident.EntityID)
                            ' Despite its name, SkipResident set to True marks a resident who
                            ' matches the restriction and is billed below.
                            If RestrictionAssignments.Count > 0 Then SkipResident = True
                            If SkipResident = False Then
                                'Check Rules
                                For Each WRRestRule In RestrictionRulelist
                                    If WRRestRule.IsMatch(Resident) Then SkipResident = True
                                Next
                            End If
                        End If
                        If SkipResident Then
                            'Update the FinancialEntity's books
                            Select Case GlobalSettings.UserOptions.WRDebitCardBillingMethod
                                Case 0 'TALSALIA
                                    'Do nothing
                                Case 1 'Calbemex
                                    'Do nothing
                                Case 3 'ICE (IBF)
                                    Fund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WRDebitCardIBFFund)
                                    If Fund Is Nothing Then Throw New Exception("Please select a billing fund.")
                                    Fund.BillInternal(WRDebitCardTransaction, BillTo, GlobalSettings.UserOptions.WRDebitFee, String.Format("Work Release Maintenance Fees for {0}", Resident.DisplayName), Transaction.BillTypeEnum.WRMaintenanceFee, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                                Case 2 'DRABEVO SYMERIA
                                    Resident.BillInternal(WRDebitCardTransaction, BillTo, GlobalSettings.UserOptions.WRDebitFee, "Work Release Maintenance Fees", Transaction.BillTypeEnum.WRMaintenanceFee, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, False, False, Nothing, 0)
                            End Select

                            ' Outside the Select, so the fee counts toward the total for every
                            ' matched resident whatever the billing method, including methods that
                            ' post nothing.
                            TotalWRFee += GlobalSettings.UserOptions.WRDebitFee
                        End If
                    Next
                    WRDebitCardTransaction.CommentOrig &= " Total: " & MoneyFormat(TotalWRFee)
                    ' Set after the loop and saved with the final comment, so the header shows the
                    ' fund that was paid.
                    WRDebitCardTransaction.PrimaryEntityID = BillTo.EntityID
                    WRDebitCardTransaction.DBUpdate()
                    'update the date of the last work release billing
                    If GlobalSettings.UserOptions.LastWRDebitCardBill = #1/1/1900# Then
                        GlobalSettings.UserOptions.LastWRDebitCardBill = DateTime.Now
                    Else
                        GlobalSettings.UserOptions.LastWRDebitCardBill = GlobalSettings.UserOptions.LastWRDebitCardBill.AddDays(7)
                    End If
                End If
            End If
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Results &= String.Format("BillWRDebitCardInmates: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' For each restriction with an auto billing fund ID of 0 or more and a positive amount, keeps
    ''' every active resident's recurring auto transaction in line with it. Transactions that no
    ''' longer match the fund, amount, comment or assignment are deactivated, and a new one is
    ''' created when a matched resident has none. Errors are collected per resident, named, and
    ''' prefixed once at the end.
    ''' </summary>
    Private Function ProcessAutoRestrictionBills() As String
        Dim ResidentList As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim RestrictionList As New RestrictionList
        Dim CurrentRestriction As Restriction
        Dim AvailableRules As New RestrictionRuleList
        Dim CurrentRule As RestrictionRule
        Dim FoundAssignments As New RestrictionAssignmentList
        Dim EntityIsAssigned As Boolean
        Dim AutoBillingDisallowed As RestrictionFund
        Dim TransactionList As AutoTransactionList
        Dim Results As String = ""
        Dim AllowAutoTransaction As Boolean
        Dim ExistingAutoTransaction As AutoTransaction


        ' Residents and restrictions are loaded once, before the loops, and reused for every pair
        ' of restriction and resident.
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        RestrictionList.dbfind(True, RestrictionList.DBFindEnum.All, 0)
        For Each CurrentRestriction In RestrictionList
            ' Cleared for each restriction so that the rules and assignments of the previous
            ' restriction are not reused.
            AvailableRules.Clear()
            FoundAssignments.Clear()
            ' Uses And, so both sides are evaluated. A fund ID of 0 passes this test; the
            ' zero-fund case is handled further down.
            If CurrentRestriction.AutoBillingFundID >= 0 And CurrentRestriction.AutoBillingFundAmount > 0 Then
                If CurrentRestriction.IsAutoAssign Then AvailableRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, CurrentRestriction.RestrictionID)
                If CurrentRestriction.IsManualAssign Then FoundAssignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, CurrentRestriction.RestrictionID)

                For Each Resident In ResidentList
#Region " ManualAssignment "
                    ' The Try is per resident, so an error is recorded under that resident's name
                    ' and the loop moves on to the next resident.
                    Try
                        EntityIsAssigned = False
                        If CurrentRestriction.IsActive Then
                            FoundAssignments.ActivateFilter("EntityID = " & Resident.EntityID)
                            If FoundAssignments.Count > 0 Then EntityIsAssigned = True
                            If Not EntityIsAssigned Then
                                For Each CurrentRule In AvailableRules
                                    If CurrentRule.IsMatch(Resident) Then EntityIsAssigned = True
                                Next
                            End If
                        End If
                        AllowAutoTransaction = True

#Region " Not Billable "
                        ' Looks up the resident's restriction-fund setting for the billing fund.
                        ' Auto transactions are blocked when that setting has NoBilling and its
                        ' restriction is active today.
                        If Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then AutoBillingDisallowed = RestrictionCheck.GetRestrictionFund(Resident, GlobalSettings.SiteFunds.Find(CurrentRestriction.AutoBillingFundID))
                        If AutoBillingDisallowed IsNot Nothing Then
                            'Not billable restriction found that is active today
                            Dim NoBillRestriction As New RestrictionList
                            ' Reloads the restriction behind the fund setting to check whether it
                            ' is active today. Item(0) throws if it is not found, which is
                            ' reported for this resident.
                            NoBillRestriction.dbfind(RestrictionList.DBFindEnum.ByID, AutoBillingDisallowed.RestrictionID)
                            If NoBillRestriction(0).IsActiveToday Then
                                If AutoBillingDisallowed.NoBilling Then
                                    'Not billable restriction found. Auto Transactions are NOT Allowed
                                    AllowAutoTransaction = False
                                End If
                            End If

                        End If
#End Region

#Region " Assigned "
                        TransactionList = New AutoTransactionList
                        TransactionList.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, Resident.EntityID)
                        For Each ExistingAutoTransaction In TransactionList
                            ' And binds tighter than OrElse. A transaction is deactivated when it
                            ' belongs to this restriction and its fund, amount or comment differs
                            ' or the resident is no longer assigned. When billing is disallowed,
                            ' every auto transaction of the resident is deactivated, whatever its
                            ' restriction.
                            If CurrentRestriction.RestrictionID = ExistingAutoTransaction.RestrictionID And
                                (CurrentRestriction.AutoBillingFundID <> ExistingAutoTransaction.SecEntityID Or
                                ExistingAutoTransaction.Amount <> CurrentRestriction.AutoBillingFundAmount Or
                                EntityIsAssigned = False Or
                                ExistingAutoTransaction.Comment <> CurrentRestriction.AutoBillingFundComment) OrElse
                             AllowAutoTransaction = False Then
                                'Inactivate Trans
                                ExistingAutoTransaction.IsActive = False
                                ExistingAutoTransaction.DBUpdate()
                            End If
                        Next

                        ' Only transactions on this restriction's billing fund are checked for
                        ' duplicates below.
                        TransactionList.ActivateFilter("SecEntityID = " & CurrentRestriction.AutoBillingFundID)
                        If EntityIsAssigned Then
                            For Each ExistingAutoTransaction In TransactionList
                                ' An active transaction for this restriction blocks a new one. A
                                ' zero fund blocks whenever the filtered list has any entry. A
                                ' transaction deactivated but applied today also blocks. Example:
                                ' the amount changes from 500 to 600 and the old one was applied
                                ' today; the old one is deactivated above, and its replacement
                                ' waits for the next pass.
                                If CurrentRestriction.AutoBillingFundID = 0 OrElse (ExistingAutoTransaction.RestrictionID = CurrentRestriction.RestrictionID AndAlso ExistingAutoTransaction.IsActive) Then
                                    AllowAutoTransaction = False
                                ElseIf Not ExistingAutoTransaction.IsActive AndAlso ExistingAutoTransaction.DateLastApplied.ToShortDateString = DateTime.Now.ToShortDateString Then
                                    AllowAutoTransaction = False
                                End If
                            Next
                            ' Creates the auto transaction with a start date of today and an end
                            ' date 50 years on, on today's weekday, at the restriction's
                            ' frequency, processed by end date. It is tagged with the restriction
                            ' ID so that later passes can match it in the checks above.
                            If AllowAutoTransaction Then
                                'Create a transaction
                                Resident.AutoTransaction(GlobalSettings.SiteFunds.Find(CurrentRestriction.AutoBillingFundID),
                                                         CurrentRestriction.AutoBillingFundAmount,
                                                         False,
                                                         CurrentRestriction.AutoBillingFundComment,
                                                         Transaction.TransactionType.AutoTransaction,
                                                         Date.Now.ToShortDateString,
                                                         Date.Now.AddYears(50).ToShortDateString,
                                                         Date.Now.DayOfWeek,
                                                         CurrentRestriction.AutoBillingFundFrequency,
                                                         0,
                                                         0,
                                                         AutoTransaction.ProcessingMethods.ByEndDate,
                                                         CurrentRestriction.RestrictionID)
                            End If
                        End If
#End Region

                    Catch ex As Exception
                        Results &= Resident.Name & " ERROR: " & ex.Message & vbNewLine
                    End Try
#End Region
                Next
            End If
        Next

        ' The prefix is added once, and only when at least one resident produced an error.
        If Results.Length > 0 Then
            Results = "ProcecssAutoRestrictionBills: " & Results
        End If
        Return Results
    End Function


    ''' <summary>
    ''' Imports residents from the configured interface when it is enabled, passing False to
    ''' ImportResidents.
    ''' </summary>
    Private Function WeltarexFullSync() As String
        Dim Results As String = ""
        Try
            If GlobalSettings.UserOptions.WeltarexInterfaceEnabled Then
                Dim ci As New WeltarexWSInterface
                ci.ImportResidents(False)
            End If
        Catch ex As Exception
            Results &= String.Format("WeltarexFullSync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Reconciles one day of debit card ACH activity per pass, the day held in
    ''' LastAutoDebitReconcileDate, and only when DebitCardLibrary is 1. It sums that day's ACH
    ''' records, posts one outpay ACH combo transaction, and links each underlying transaction to
    ''' it. The date moves forward a day only when the linked amounts equal the sum. Reconciliation
    ''' errors go to the event log rather than to Start's result text.
    ''' </summary>
    Private Function AutoReconcileDebitTransactions() As String
        If GlobalSettings.UserOptions.DebitCardLibrary = 1 Then
            'Currently only setup for Transysa/SecureDebitCards Web Service
            Dim err As String = ""
            Dim siteCode As String = GlobalSettings.UserOptions.CreditCardSiteCode
            Dim aniNumber As String = ""
            Dim agentNumber As String = ""
            Dim clientGUID As String = GlobalSettings.UserOptions.TransysaClientID
            Dim achRTN As BankAccount

            Dim bnkact As BankAccount
            ' Takes the first bank account marked ACHOnly. achRTN stays Nothing when no such
            ' account exists.
            For Each bnkact In GlobalSettings.BankAccountsAll
                If bnkact.ACHOnly Then
                    achRTN = bnkact
                    Exit For
                End If
            Next

            ' The virtual agent settings win when set. The later checks that TransysaANI differs
            ' from aniNumber can only be true on this virtual path.
            If GlobalSettings.UserOptions.TransysaVirtualAgentNumber <> "" Then
                agentNumber = GlobalSettings.UserOptions.TransysaVirtualAgentNumber
                aniNumber = GlobalSettings.UserOptions.TransysaVirtualANI
            Else
                agentNumber = GlobalSettings.UserOptions.TransysaAgentNumber
                aniNumber = GlobalSettings.UserOptions.TransysaANI
            End If

            EventLogEntry(Me.GetType, "Last Auto Reconcile Date: " & GlobalSettings.UserOptions.LastAutoDebitReconcileDate.ToShortDateString, EventLogType.Information)

            ' Start and end of the query are both the reconcile day plus 3 hours. The reply is
            ' either the text ERROR or XML that is parsed below; on ERROR nothing else happens in
            ' this pass.
            err = libDebitCards.ModGeneral.GetReconcileACHs(siteCode, GlobalSettings.UserOptions.LastAutoDebitReconcileDate.AddHours(3), GlobalSettings.UserOptions.LastAutoDebitReconcileDate.AddHours(3), aniNumber, agentNumber, clientGUID, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
            Dim responsexDoc As New System.Xml.XmlDocument
            Dim responseDoc As New System.Xml.XmlDocument
            Dim mainNode As System.Xml.XmlNode
            Dim childNode As System.Xml.XmlNode

            If err <> "ERROR" Then
                responsexDoc.LoadXml(err)

                Dim transactions As System.Xml.XmlNodeList
                Dim achDate As String = ""
                Dim debit As Boolean = False
                Dim transactionTotal As Long = 0L
                Dim status As String = ""
                Dim transysaTransID As String = ""
                Dim ix As Long = 0
                Dim achAmt As Integer = 0

                ' The same variables are reused for each transaction element. After the loop,
                ' achDate, transysaTransID and status hold the last element's values, while
                ' transactionTotal holds the sum over all elements.
                transactions = responsexDoc.GetElementsByTagName("transaction")
                For Each mainNode In transactions
                    For Each childNode In mainNode.ChildNodes
                        Select Case childNode.Name
                            Case "transaction_id"
                                transysaTransID = childNode.InnerText
                            Case "transaction_date"
                                achDate = childNode.InnerText
                            Case "type"
                                ' A type of debit sets the flag False, so the amounts that follow
                                ' are subtracted; any other type adds. Example: a 100 credit and a
                                ' 30 debit give a total of 70. The type node must come before
                                ' amount within an element for its sign to apply.
                                If childNode.InnerText.ToLower = "debit" Then
                                    debit = False
                                Else
                                    debit = True
                                End If
                            Case "amount"
                                If IsNumeric(childNode.InnerText) Then
                                    If debit Then
                                        transactionTotal += CDbl(childNode.InnerText)
                                    Else
                                        transactionTotal -= CDbl(childNode.InnerText)
                                    End If
                                End If
                            Case "status"
                                status = childNode.InnerText
                        End Select
                    Next
                Next
                debit = True
                ' Reconciliation runs only when the last status read is not V and the total is
                ' non-zero. Otherwise the Else branch below only moves the reconcile date.
                If status.ToUpper <> "V" AndAlso transactionTotal <> 0 Then
                    'Compare to totals in Lockdown
                    'Lookup previous transations for that day
                    'Look for an existing check record in the financialinterfacedetail table with the GUID
                    Dim reconTransactions() As libDebitCards.SecureDebitCards.DebitReconcile
                    ' Loads the per-transaction records for the same day, with the date formatted
                    ' as yyyyMMdd. They are matched one by one against local records below.
                    reconTransactions = libDebitCards.ModGeneral.GetReconcileTransactions("<reconcile-key>", GlobalSettings.UserOptions.LastAutoDebitReconcileDate.ToString("yyyyMMdd"), aniNumber, agentNumber, clientGUID, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                    EventLogEntry(Me.GetType, "Transactions on that date: " & reconTransactions.Length & " for amount: " & transactionTotal, EventLogType.Information)
                    Try
                        GlobalSettings.Database.JoinTransaction()
                        Dim interfaceList As New InterfaceTransactionDetailList
                        Dim [interface] As InterfaceTransactionDetail
                        Dim trans As Transaction
                        Dim bnkTransList As New TransactionList
                        ' Looks up interface details keyed by the day formatted as MMddyyyy and
                        ' keeps only OutpayACH rows. Posting happens only when none is found;
                        ' otherwise the commit below writes nothing and the date stays as it is.
                        interfaceList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, GlobalSettings.UserOptions.LastAutoDebitReconcileDate.ToString("MMddyyyy"))
                        interfaceList.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.OutpayACH)
                        If interfaceList.Count < 1 Then
                            'Do Reconile
                            Dim agencyFundList As New FinancialEntityList
                            agencyFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebitAgencyFundID)
                            trans = bnkTransList.NewTransaction
                            trans.Type = Transaction.TransactionType.ComboTransaction
                            trans.ComboType = Transaction.ComboTypeEnum.OutPayACH
                            trans.DateCleared = DateNow
                            trans.DatePosted = DateNow
                            trans.CommentOrig = "Outpay ACH Batch for " & achDate & "."
                            trans.PrimaryEntityID = agencyFundList.Item(0).EntityID
                            ' The combo transaction is saved first so that its TransactionID can
                            ' be stored on the interface detail created next.
                            trans.DBNew()
                            [interface] = interfaceList.NewInterfaceTransactionDetail
                            [interface].InterfaceTransactionID = transysaTransID
                            [interface].TransactionID = trans.TransactionID
                            [interface].InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.OutpayACH
                            [interface].DBNew()
                            Dim achActID As Long = 0L
                            If debit Then
                                'Run a debit from the bank for amount
                                If GlobalSettings.UserOptions.TransysaANI <> aniNumber AndAlso achRTN IsNot Nothing Then
                                    agencyFundList.Item(0).ACHReceipt(GlobalSettings.Database, trans, achRTN.BankAccountID, transactionTotal, "Outpay ACH batch", DateNow, DateNow, Nothing, "", "", False)
                                End If
                                achActID = agencyFundList.Item(0).ACHDebit(GlobalSettings.Database, trans, Transaction.ACHTypes.DebitCard, GlobalSettings.CashDrawer.BankAccountID, transactionTotal, "Outpay ACH batch.", DateNow, DateNow, "")
                            Else
                                'Run a receipt to the bank for amount
                                If GlobalSettings.UserOptions.TransysaANI <> aniNumber Then
                                    agencyFundList.Item(0).ACHDebit(GlobalSettings.Database, trans, Transaction.ACHTypes.DebitCard, achRTN.BankAccountID, transactionTotal, "Outpay ACH batch.", DateNow, DateNow, "")
                                End If
                                achActID = agencyFundList.Item(0).ACHReceipt(GlobalSettings.Database, trans, GlobalSettings.CashDrawer.BankAccountID, transactionTotal, "Outpay ACH batch", DateNow, DateNow, Nothing, "", "", False)
                            End If

                            'Run individual transactions for each debitreconcile?
                            For Each tr As libDebitCards.SecureDebitCards.DebitReconcile In reconTransactions
                                'Add TransysaID to each transaction in Lockdown DB
                                If tr.Amount > 0 Then
                                    Dim relList As New DebitReleaseList
                                    Dim Txs As New TransactionList
                                    ' Virtual path: the local transaction is found by its external
                                    ' transaction ID and its DepositID is set to achActID. Its
                                    ' ClrAmount is added, or subtracted when its bank account is
                                    ' ACH-only. A transaction that cannot be found throws, which
                                    ' rolls everything back.
                                    If GlobalSettings.UserOptions.TransysaANI <> aniNumber Then
                                        'Try to find the transaction
                                        Txs.DBFind(True, TransactionList.DBFindEnum.TransactionByTransysaID, tr.TransactionID)
                                        If Txs.Count > 0 Then
                                            Txs.Item(0).DepositID = achActID
                                            Txs.Item(0).DBUpdate()
                                            If GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Txs.Item(0).BankAccountID).ACHOnly = False Then
                                                ix += Txs.Item(0).ClrAmount
                                            Else
                                                ix -= Txs.Item(0).ClrAmount
                                            End If
                                        Else
                                            Throw New Exception("Cannot reconcile ACH transaction.  Please contact Contoso Software.")
                                        End If
                                    Else
                                        ' Direct path: the debit release found by GUID is linked
                                        ' on first sight and its WriteAmount added. An already
                                        ' linked release whose transaction is voided gets
                                        ' VoidACHTransID set and its WriteAmount subtracted. Any
                                        ' other case throws and rolls back.
                                        EventLogEntry(Me.GetType(), String.Format("TransactionGUID is {0} and amount is {1}", tr.ReleaseGUID, MoneyFormatShort(tr.Amount)), EventLogType.Information)
                                        relList.DBFind(True, DebitReleaseList.DBFindEnum.ReleaseGUID, tr.ReleaseGUID)
                                        If relList.Count > 0 Then
                                            Txs.DBFind(True, TransactionList.DBFindEnum.TransactionByID, relList.Item(0).TransactionID)
                                            If relList.Item(0).ACHTransactionID = 0 Then
                                                relList.Item(0).ACHTransactionID = achActID
                                                relList.Item(0).DBUpdate()
                                                ix += Txs.Item(0).WriteAmount
                                            ElseIf Txs.Item(0).IsVoided Then
                                                relList.Item(0).VoidACHTransID = achActID
                                                relList.Item(0).DBUpdate()
                                                ix -= Txs.Item(0).WriteAmount
                                            Else
                                                Throw New Exception("Cannot reconcile ACH transaction.  Please contact Contoso Software.")
                                            End If
                                        Else
                                            Throw New Exception("Cannot reconcile ACH transaction because we could not find the debit release.  Please contact Contoso Software.")
                                        End If
                                    End If

                                End If
                            Next
                            ' The running total must equal the sum from the reply. On a mismatch
                            ' the throw rolls back the combo transaction and every link made
                            ' above, and the same day is retried on the next pass. On a match the
                            ' date advances by exactly one day.
                            If ix <> transactionTotal Then
                                EventLogEntry(Me.GetType(), String.Format("Running Total: {0} and amount: {1}", MoneyFormatShort(ix), MoneyFormatShort(transactionTotal)), EventLogType.Information)
                                Throw New Exception("Amounts on reconcile do not match underlying transaction amounts.  Please contact Contoso Software.")
                            Else
                                GlobalSettings.UserOptions.LastAutoDebitReconcileDate = GlobalSettings.UserOptions.LastAutoDebitReconcileDate.AddDays(1)
                            End If
                        End If

                        GlobalSettings.Database.CommitTransaction()

                    Catch ex As Exception
                        GlobalSettings.Database.RollbackTransaction()
                        EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
                    End Try
                Else
                    ' With nothing to post, the date is only moved. An unset or very old date
                    ' jumps to a fixed starting date; a date later than this time yesterday is
                    ' pulled back to it; an earlier one advances one day. Each pass therefore
                    ' steps forward one day until it reaches yesterday.
                    If GlobalSettings.UserOptions.LastAutoDebitReconcileDate <= #1/1/2000# Then
                        'Set a last run date so it does not pull all transactions from the beginning of time
                        GlobalSettings.UserOptions.LastAutoDebitReconcileDate = #10/1/2013#
                    Else
                        If GlobalSettings.UserOptions.LastAutoDebitReconcileDate > DateTime.Now.AddDays(-1) Then
                            GlobalSettings.UserOptions.LastAutoDebitReconcileDate = DateTime.Now.AddDays(-1)
                        Else
                            If GlobalSettings.UserOptions.LastAutoDebitReconcileDate < DateTime.Now.AddDays(-1) Then GlobalSettings.UserOptions.LastAutoDebitReconcileDate = GlobalSettings.UserOptions.LastAutoDebitReconcileDate.AddDays(1)
                        End If

                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Exports only when the export path is non-blank and the interface is enabled. ICSEnforcerIO
    ''' does the writing.
    ''' </summary>
    Private Function ICSEnforcerExport() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.ICSEnforcerExportPath.Trim.Length > 0 AndAlso GlobalSettings.UserOptions.ICSEnforcerEnabled Then
                Dim ICSEnforcer As New ICSEnforcerIO
                ICSEnforcer.Export(True, 0)
            End If
        Catch ex As Exception
            Results &= String.Format("ICSEnforcerExport: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Sends the list of currently active residents to RentaNexPhoneExport. Residents released
    ''' earlier are not in that list.
    ''' </summary>
    Private Function RentaNexExport() As String
        Dim Results As String = String.Empty
        Try
            ' RentaNexExport and GTLVACIExport also require a non-blank ICSEnforcerExportPath.
            ' With that path blank, they do not run even when enabled.
            If GlobalSettings.UserOptions.RentaNexInterfaceEnabled AndAlso GlobalSettings.UserOptions.ICSEnforcerExportPath.Trim.Length > 0 Then
                Dim ResidentList As New FinancialEntityList
                Dim AmTeliExport As New RentaNexPhoneExport
                ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                AmTeliExport.Export(ResidentList)
            End If
        Catch ex As Exception
            Results &= String.Format("RentaNexExport: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Exports only active residents, like the previous export, through the GTLVACIExport class.
    ''' </summary>
    Private Function GTLVACIExport() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.ICSEnforcerExportPath.Trim.Length > 0 Then
                Dim ResidentList As New FinancialEntityList
                Dim SYMERIAExport As New GTLVACIExport
                ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                ' The file name is the site number, a timestamp to the second, and "_REQ.txt".
                ' Example: site 42 gives 42_ followed by MMddyyHHmmss and _REQ.txt.
                SYMERIAExport.Export(ResidentList, GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber & "_" & DateTime.Now.ToString("MMddyyHHmmss") & "_REQ.txt")
            End If
        Catch ex As Exception
            Results &= String.Format("GTLVACIExport: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' All connection settings are copied onto the RelianceDebitTime object before
    ''' SyncronizeAccounts is called. Failures are reported under the label RelianceExport, not the
    ''' method name.
    ''' </summary>
    Private Function RelianceSync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.ReliancePhoneTimeEnabled() Then
                Dim DebitTime As New RelianceDebitTime
                DebitTime.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                DebitTime.VendorID = GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                ' This sync and CalbemexFullSync read the CysariaWSUserID and CysariaWSUserKey
                ' settings as their credentials.
                DebitTime.WsUserName = GlobalSettings.UserOptions.CysariaWSUserID
                DebitTime.WsPassword = GlobalSettings.UserOptions.CysariaWSUserKey
                DebitTime.WsEndpoint = GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                DebitTime.UsePhoneOrderID = GlobalSettings.UserOptions.UsePhoneOrderID
                DebitTime.WsCertificateName = GlobalSettings.UserOptions.RelianceCertificateName
                DebitTime.SyncronizeAccounts()
            End If
        Catch ex As Exception
            Results &= String.Format("RelianceExport: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' FullSync reports failures through ErrorMessage rather than by throwing. A non-empty message
    ''' is turned into an exception here, so it lands in the result text.
    ''' </summary>
    Private Function CalbemexFullSync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                Dim CalbemexV3 As New CalbemexWebInterface
                Dim ErrorMessage As String
                CalbemexV3.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                CalbemexV3.CustomerID = GlobalSettings.UserOptions.CysariaWSUserID
                CalbemexV3.UserName = GlobalSettings.UserOptions.CysariaWSUserKey
                CalbemexV3.EndPoint = GlobalSettings.UserOptions.CalbemexWebEndPoint
                CalbemexV3.ProxyEndPoint = GlobalSettings.UserOptions.CalbemexWebProxyEndPoint
                CalbemexV3.FullSync(ErrorMessage)
                If ErrorMessage.Length > 0 Then Throw New Exception(ErrorMessage)
            End If
        Catch ex As Exception
            Results &= String.Format("CalbemexFullSync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Synchronizes accounts with the realtime debit service when LatticeUseRealtimeDebitService is
    ''' set, using the phone time endpoint and the export site code.
    ''' </summary>
    Private Function LatticeRealtimeSync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.LatticeUseRealtimeDebitService Then
                Dim LatticeIO As New LatticeDebitRealtimeTimeIO
                LatticeIO.LatticeServiceEndPoint = GlobalSettings.UserOptions.LatticePhoneTimeEndPoint
                LatticeIO.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                LatticeIO.SyncronizeAccounts()
            End If
        Catch ex As Exception
            Results &= String.Format("LatticeRealtimeSync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    Private Function CysariaFullSync()
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled Then
                'Create a list of ALL residents
                Dim RList As New FinancialEntityList
                Dim ExportType As CysaRiaWSInterface.PINExportTypes
                ' Active residents are loaded first. The second query, with False as its first
                ' argument, adds those in the InactiveTodayGroup for DateToday, so residents
                ' released today are included too.
                RList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                RList.DBFind(False, FinancialEntityList.DBFindEnum.InactiveTodayGroup, FinancialEntity.EntityGroupEnum.Resident, DateToday)
                ExportType = GlobalSettings.UserOptions.CysariaWSExportPINType
                Dim SyncThread As Threading.Thread
                Dim SyncClass As New CysariaSync
                RList.CopyInto(SyncClass._Residents.BaseDataset)
                ' Every setting is placed on SyncClass before the thread starts. The Catch below
                ' can only see exceptions raised up to Start; exceptions inside CysariaWSSync
                ' happen on the other thread and never reach it.
                SyncClass._ExportType = GlobalSettings.UserOptions.CysariaWSExportPINType
                SyncClass._AppendPIN = GlobalSettings.UserOptions.CysariaWSAppendPINToPhoneOrderID
                SyncClass._Endpoint = GlobalSettings.UserOptions.CysariaWSEndpoint
                SyncClass._PhotosEnabled = GlobalSettings.UserOptions.CysaRiaPhotosEnabled
                SyncClass._UserID = GlobalSettings.UserOptions.CysariaWSUserID
                SyncClass._UserKey = GlobalSettings.UserOptions.CysariaWSUserKey
                SyncClass._EmptyInmateVersions = True
                SyncThread = New Threading.Thread(AddressOf SyncClass.CysariaWSSync)
                SyncThread.Start()
            End If
        Catch ex As Exception
            Results &= String.Format("CysariaFullSync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Runs only when QuaviLiaWSInterfaceEnabled is set. It uses PhoneInterfaceServiceEndpoint, the
    ''' same endpoint setting ComAppSync uses, and turns a non-empty ErrorMessage into an exception.
    ''' </summary>
    Private Function TurnkeySync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
                Dim ResponceTurnkey As New TurnkeyInterface
                ResponceTurnkey.TurnkeyServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                Dim ErrorMessage As String
                ResponceTurnkey.SynchronizeAccounts(ErrorMessage)
                If ErrorMessage.Length > 0 Then Throw New Exception(ErrorMessage)
            End If
        Catch ex As Exception
            Results &= String.Format("TurnkeySync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Calls SynchronizeAccounts only when both the debit interface option and its inmate API
    ''' option are set.
    ''' </summary>
    Private Function TALSALIASync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.TALSALIADebitInterfaceInmateAPIEnabled Then
                Dim TALSALIAResponce As Object = TALSALIAPhoneInterface.SynchronizeAccounts
            End If
        Catch ex As Exception
            Results &= String.Format("TALSALIASync: {0}", ex.Message) & vbNewLine
        End Try
    End Function

    ''' <summary>
    ''' The export site code is passed along with the shared phone interface endpoint. Failures are
    ''' labelled CommAppSync.
    ''' </summary>
    Private Function ComAppSync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
                Dim ErrorMessage As String = String.Empty
                Dim ComAppInterface As New ComAppWebInterface
                ComAppInterface.ComAppServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                ComAppInterface.ExportSiteCode = GlobalSettings.UserOptions.ExportSiteCode
                ComAppInterface.SynchronizeAccounts(ErrorMessage)
                If ErrorMessage.Length > 0 Then Throw New Exception(ErrorMessage)
            End If
        Catch ex As Exception
            Results &= String.Format("CommAppSync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' SynchronizeAccounts returns its error as a string, which is thrown when non-empty. The
    ''' result text carries no step name.
    ''' </summary>
    Private Function CSGSync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.CSGDebitInterfaceEnabled Then
                Dim CSGPhone As New CSGPhoneInterface
                Dim CSGError As String = CSGPhone.SynchronizeAccounts
                If CSGError.Length > 0 Then Throw New Exception(CSGError)
            End If
        Catch ex As Exception
            Results &= ex.Message & vbNewLine
        End Try
        Return Results
    End Function

#Region " Write Off "

#Region " Remove Restitution Fund Debt "

    ''' <summary>
    ''' Called by Start only when AutomaticRestitutionWriteoff is on. It loads the active bills
    ''' payable to the WVRestitutionFundID fund, checks each bill's resident, and writes the bill
    ''' off by the rule in the comment below. Any exception stops the remaining bills.
    ''' </summary>
    Private Function RemoveRestitutionDebt() As String
        Dim Results As String = String.Empty
        Try
            Dim BillList As New TransactionList
            Dim restBill As Transaction
            Dim EntityList As New FinancialEntityList
            Dim RestEntity As FinancialEntity
            BillList.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPayToEntity, GlobalSettings.UserOptions.WVRestitutionFundID)
            For Each restBill In BillList 'At this point all the same fund for reach resident
                ' The resident is looked up for each bill. A bill whose entity is not found is
                ' left untouched.
                EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, restBill.PrimaryEntityID)
                If EntityList.Count > 0 Then
                    RestEntity = EntityList.Item(0)
                    ' A released resident's bills are written off once 30 or more days have
                    ' passed since DateClosed. A resident closed 45 days ago is written off; one
                    ' closed 29 days ago, or still in custody, is kept.
                    If Not RestEntity.IsActive AndAlso Not DateTime.Now.Subtract(RestEntity.DateClosed).Days < 30 Then
                        restBill.BillWriteoff(restBill, Nothing, "Written off because the resident was released more than 30 days ago.", DateNow, DateNow, "")
                    End If
                End If
            Next
        Catch ex As Exception
            Results &= String.Format("RemoveRestitutionDebt: {0}", ex.Message) & vbNewLine
            ' Debug.WriteLine output appears only in builds with the DEBUG constant; the returned
            ' text carries the message either way.
            Debug.WriteLine("RemoveRestitutionDebt Exception:" & vbNewLine & ex.StackTrace)
        End Try
        Return Results
    End Function

#End Region

    ''' <summary>
    ''' Removes every restriction assignment that is expired but still marked active, saving each
    ''' with DBUpdate. No shared transaction is joined here, and an exception stops the loop at that
    ''' assignment.
    ''' </summary>
    Private Function RemoveExpiredRestrictions() As String
        Dim Results As String = String.Empty
        Try
            Dim AssignmentList As New RestrictionAssignmentList
            AssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.AllExpiredActive, 0)
            Dim CurrentAssignment As RestrictionAssignment
            Dim enumerator As RestrictionAssignmentList.RestrictionAssignmentsEnumerator = AssignmentList.GetLockedEnumerator
            While enumerator.MoveNext
                CurrentAssignment = enumerator.Current
                CurrentAssignment.RemoveAssignment()
                CurrentAssignment.DBUpdate()
            End While

        Catch ex As Exception
            Results &= String.Format("RemoveExpiredRestrictions: {0}", ex.Message) & vbNewLine
            Debug.WriteLine("RemoveExpiredRestrictions Exception:" & vbNewLine & ex.StackTrace)
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Processes every auto transaction due before today, each in its own joined transaction. One
    ''' failure rolls back only that item and the loop continues. The earliest failure time is kept
    ''' in AutoTransactionDateTimeFailed until a pass with no failure resets it.
    ''' </summary>
    Private Function ProcessAutoTransactions() As String
        Dim Results As String = String.Empty
        Dim Success As Boolean = False
        Try
            Dim TransactionList As New AutoTransactionList
            Dim CurrentTransaction As AutoTransaction
            Dim FELst As New FinancialEntityList

            TransactionList.DBFind(AutoTransactionList.DBFindEnum.DueBeforeDate, DateToday)
            ' Entity names are loaded in one query, from the IDs of the due transactions, so the
            ' error text can name each resident.
            FELst.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, TransactionList.BuildEntityIDListString)
            ' Set True only after both loads succeed. If a load throws, Success stays False and
            ' the failure stamp is not cleared.
            Success = True
            For Each CurrentTransaction In TransactionList
                Try
                    GlobalSettings.Database.JoinTransaction()
                    CurrentTransaction.ProcessInstallments()
                    CurrentTransaction.ProcessWaivers(GlobalSettings.Database)
                    GlobalSettings.Database.CommitTransaction()
                Catch ex As Exception
                    GlobalSettings.Database.RollbackTransaction()
                    ' The 1/1/1900 string acts as the unset marker. Only the first failure after a
                    ' clean pass writes the current time, so the stamp keeps the earliest
                    ' unresolved failure.
                    If GlobalSettings.UserOptions.AutoTransactionDateTimeFailed = "1/1/1900 12:00:00 AM" Then GlobalSettings.UserOptions.AutoTransactionDateTimeFailed = DateTime.Now.ToString("M/d/yyyy hh:mm:ss tt")
                    Success = False
                    Results &= vbNewLine & vbNewLine & "Facility: " & GlobalSettings.CurrentFacility.Name & vbNewLine & "Inmate: " & FELst.Find(CurrentTransaction.EntityID).Name & vbNewLine & "Amount: " & CurrentTransaction.DisplayAmount & vbNewLine & "AutotransactionID: " & CurrentTransaction.AutoTransactionID & vbNewLine & "Exception: " & ex.Message
                End Try
            Next
        Catch ex As Exception
            ' Assigned rather than appended, so a failure outside the per-item loop replaces any
            ' per-item messages collected before it.
            Results = ex.Message & vbNewLine
        End Try
        ' A pass with no failure clears the stamp back to the 1/1/1900 marker.
        If Success Then GlobalSettings.UserOptions.AutoTransactionDateTimeFailed = "1/1/1900 12:00:00 AM"

        If Results.Length > 0 Then
            Results = "ProcessAutoTransactions: " & Results
        End If
        Return Results
    End Function

    ''' <summary>
    ''' Releases holds whose removal date has arrived. The details of all unreleased holds are
    ''' loaded in one call and matched to each transaction by TransactionID. The full exception goes
    ''' to the event log and a short message is returned.
    ''' </summary>
    Private Function RemoveExpiredHolds() As String
        Dim Results As String = String.Empty
        Try
            Dim Trans As New TransactionList
            Dim CurrentTrans As Transaction
            Dim td As TransactionDetail
            Trans.DBFind(True, TransactionList.DBFindEnum.UnreleasedHolds, 0)
            Trans.LoadDetailList()
            For Each CurrentTrans In Trans
                td = Trans.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, CurrentTrans.TransactionID)
                ' A HoldRemoveDate of 1/1/1900 means no removal date, so that hold is never
                ' released automatically. And evaluates both sides.
                If DateNow() >= td.HoldRemoveDate And td.HoldRemoveDate <> #1/1/1900# Then
                    CurrentTrans.ReleaseHold(Nothing, "Hold automatically released", DateNow, DateNow, "")
                End If
            Next

        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Failed to remove holds: " & ex.ToString, EventLogType.Error)
            Results = String.Format("RmoveExpiredHolds: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' For each site fund with DebtWriteOffDays above 0, writes off its active unpaid bills dated
    ''' from 1/1/1800 up to today minus that many days. Example: with 90 days, every unpaid bill
    ''' older than 90 days is written off. Any exception stops all remaining funds.
    ''' </summary>
    Private Function WriteOffOldDebt() As String
        Dim Results As String = String.Empty
        Try
            'Get a list of all Resident Funds
            Dim FELst As New FinancialEntityList
            Dim FEnt As FinancialEntity
            Dim TransList As New TransactionList
            Dim BillTrans As Transaction
            FELst.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0)
            'Loop through the list
            For Each FEnt In FELst
                'Check the write off days. If more than xx days
                If FEnt.DebtWriteOffDays > 0 Then
                    'Get a list of all Transactions Billed TO that Pass the write off days (unpaid)
                    TransList.DBFind(TransactionList.DBFindEnum.ActiveUnpaidBillsByPayToEntity, FEnt.EntityID, 0, #1/1/1800#, DateToday.Subtract(New TimeSpan(FEnt.DebtWriteOffDays, 0, 0, 0, 0)))
                    'Loop through the list
                    For Each BillTrans In TransList
                        'Write Off the uncleared amount of the Transaction.
                        BillTrans.BillWriteoff(BillTrans, Nothing, "Automatic Bill Write Off", DateNow, DateNow, "")
                    Next
                End If
            Next
        Catch ex As Exception
            Results = String.Format("WriteOffOldDebt: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

#End Region


    ''' <summary>
    ''' Deletes all file transfer records except those still Pending or Transferring, then stamps
    ''' LastTransferHistoryCleanup. The stamp is skipped when an exception occurs, so Start tries
    ''' again on the next pass.
    ''' </summary>
    Private Sub ClearFileTransferHistory()
        Try
            Dim ftl As New FileTransferList
            Dim ft As FileTransfer
            Dim idx As Integer
            ftl.DBFind(True, FileTransferList.DBFindEnum.All, 0)
            ' Runs from the last index down to 0, so indexes not yet visited stay valid even if a
            ' deleted item leaves the list.
            For idx = ftl.Count - 1 To 0 Step -1
                If ftl.Item(idx).Type <> FileTransfer.FileTransferType.Pending And ftl.Item(idx).Type <> FileTransfer.FileTransferType.Transferring Then
                    ftl.Item(idx).Delete()
                    ftl.Item(idx).DBUpdate()
                End If
            Next
            GlobalSettings.UserOptions.LastTransferHistoryCleanup = DateNow()
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Failed to clear file transfer history: " & ex.ToString, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes active cash drawers that are not petty cash and that hold uncounted cash. Booking
    ''' kiosk drawers are closed only when CloseBookingKioskDrawersDaily is set and the drawer is
    ''' not also marked IsKiosk. Other IsKiosk drawers are closed only when CloseATMCashDrawersDaily
    ''' is set. All other drawers are always closed.
    ''' </summary>
    Private Function AutoCloseCashDrawers() As String
        Dim Results As String = String.Empty
        Try
            Dim cdl As New CashDrawerList
            Dim cd As CashDrawer
            Dim kcdl As New CashDrawerList
            Dim tl As New TransactionList
            Dim DrawerBagTransactionID As Long
            Dim DrawerIsKiosk As Boolean
            'Next, get a list of cash drawers which must be closed
            cdl.DBFind(CashDrawerList.DBFindEnum.AllActiveNotPettyCash, 0)
            kcdl.DBFind(CashDrawerList.DBFindEnum.AllBookingKiosk, 0)
            For Each cd In cdl
                ' A drawer counts as a booking kiosk when its ID appears in the AllBookingKiosk
                ' list, which is separate from the drawer's own IsKiosk flag.
                DrawerIsKiosk = (kcdl.Find(CashDrawerList.FindEnum.ByID, cd.CashDrawerID) IsNot Nothing)
                If DrawerIsKiosk AndAlso Not GlobalSettings.UserOptions.CloseBookingKioskDrawersDaily Then
                    'skip closing the drawer
                ElseIf cd.IsKiosk AndAlso (Not GlobalSettings.UserOptions.CloseATMCashDrawersDaily OrElse DrawerIsKiosk) Then
                    'skip closing the drawer
                Else
                    tl.DBFind(True, TransactionList.DBFindEnum.UncountedCashByDrawer, cd.CashDrawerID)
                    ' Sorted by TransactionID ascending, so the oldest uncounted cash transaction
                    ' becomes the bag transaction. A drawer with none gets 0 and is left open.
                    tl.ActivateFilter("", "TransactionID ASC")
                    DrawerBagTransactionID = If(tl.Count > 0, tl(0).TransactionID, 0)
                    If DrawerBagTransactionID <> 0 Then cd.NoSecurityCloseDrawer(tl, DrawerBagTransactionID, "Automatic Cash Drawer Close", DateNow, DateNow, "")
                End If
            Next
        Catch ex As Exception
            Results &= String.Format("AutoCloseCashDrawers: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Promotes each active, undeleted, unterminated job that has a promotion pay grade, once
    ''' DateAssigned plus its pay grade's DaysUntilPromotion is today or earlier. Example: assigned
    ''' 30 days ago with DaysUntilPromotion of 30 gives a promotion dated on that 30th day. Pay
    ''' grades with 0 days never promote here.
    ''' </summary>
    Private Function PromoteJobs() As String
        Dim Results As String = String.Empty
        Try
            Dim Jobs As New JobAssignmentsList
            Dim PayGrades As New JobPayGradesList
            Dim CurrentJob As JobAssignment
            Dim CurrentPayGrade As JobPayGrade
            Dim NewPromotionDate As Date
            Jobs.DBFind(True, JobAssignmentsList.DBFindEnum.AllNeedingAutoPromote, 0, 0)
            PayGrades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
            For Each CurrentJob In Jobs
                If CurrentJob.IsDeleted = False And CurrentJob.IsActive = True And CurrentJob.DateTerminated = #1/1/1900# Then
                    'Job is valid for promotion
                    'Next Overrideable Paygrade
                    If CurrentJob.PromotionPaygrade Is Nothing Then Continue For 'no promotions avaialable
                    'Next Standard Paygrade
                    CurrentPayGrade = PayGrades.Find(CurrentJob.JobPayGradeID)
                    If CurrentPayGrade IsNot Nothing AndAlso CurrentPayGrade.DaysUntilPromotion > 0 Then
                        NewPromotionDate = CurrentJob.DateAssigned.AddDays(CurrentPayGrade.DaysUntilPromotion)
                        If NewPromotionDate <= Date.Today.ToShortDateString Then
                            'We need to promote this one.
                            CurrentJob.PromoteDemote(JobAssignment.PromoteDemoteType.Promotion, NewPromotionDate)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Results &= String.Format("PromoteJobs: {0}", ex.Message) & vbNewLine
        End Try

        Return Results
    End Function

    ''' <summary>
    ''' Only when barcode job assignment is on. It terminates the facility's active jobs assigned on
    ''' or before a cutoff: yesterday for day, hour and bonus pay types, one month ago for the month
    ''' types. Any other payment mode throws and ends the step before any job changes.
    ''' </summary>
    Private Function TerminateActiveJobAssignments() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.JobAssignmentByBarcodeEnable Then
                Dim Jobs As New JobAssignmentsList
                Jobs.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByFacilityID, Nothing, GlobalSettings.CurrentFacility.FacilityID)
                Dim StartCutoffDate = DateToday.AddDays(-1)
                Select Case GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode
                    Case JobPayGrade.PayTypes.DaysAssigned, JobPayGrade.PayTypes.DaysWorked, JobPayGrade.PayTypes.HoursWorked, JobPayGrade.PayTypes.BonusOnly
                        StartCutoffDate = DateToday.AddDays(-1)
                    Case JobPayGrade.PayTypes.MonthsAssigned, JobPayGrade.PayTypes.MonthsOverrideable
                        StartCutoffDate = DateToday.AddMonths(-1)
                    Case Else

                        Throw New Exception("Unrecognized JobAssignmentBarcodePaymentMode")
                End Select ' (0: DaysAssigned, 1:MonthsAssigned, 2:DaysWorked, 3:HoursWorked, 4: MonthsOverrideable, 6:BonusOnly)
                For Each Job As JobAssignment In Jobs
                    If Job.DateAssigned <= StartCutoffDate Then
                        'Terminate
                        Dim TerminationDate As Date = MaxDayDate(Job.DateAssigned)
                        Select Case GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode
                            Case JobPayGrade.PayTypes.DaysAssigned, JobPayGrade.PayTypes.DaysWorked
                                Job.UnpaidDaysWorked = GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength
                            Case JobPayGrade.PayTypes.HoursWorked, JobPayGrade.PayTypes.BonusOnly
                                Job.UnpaidHoursWorked = GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength
                            Case JobPayGrade.PayTypes.MonthsAssigned, JobPayGrade.PayTypes.MonthsOverrideable
                                Job.UnpaidDaysWorked = 30 * GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength
                                TerminationDate = MaxDayDate(Job.DateAssigned.AddDays(30))
                        End Select
                        Job.Terminate(TerminationDate)
                        Job.DBUpdate()
                    End If
                Next

            End If
        Catch ex As Exception
            Results = String.Format("TerminateActiveJobAssignments: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

#Region " Payment Plans "
    ''' <summary>
    ''' Advances the due date of active, confirmed payment plans month by month while payments keep
    ''' up. A plan whose resident has no debt account with a positive balance is deactivated.
    ''' Residents are taken from the debt accounts found, so a plan whose resident has no such
    ''' account at all is not visited.
    ''' </summary>
    Private Function ProcessPaymentPlans() As String
        Dim Results As String = String.Empty
        Try
            Dim PPlans As New PaymentPlanList
            Dim Payments As New TransactionList
            Dim Entities As New FinancialEntityList
            Dim Accounts As New AccountList
            PPlans.DBFind(True, PaymentPlanList.DBFindEnum.AllActiveAndConfirmed, 0)
            Accounts.DBFind(True, AccountList.DBFindEnum.AllByEntityListAndNumber, PPlans.BuildEntityIDList, AccountList.AccountType.ASSET_RESIDENT_DEBT, False, Nothing)
            Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Accounts.BuildEntityIDListString)
            For Each Entity As FinancialEntity In Entities
                Payments.ActivateFilter("PrimaryEntityID = " & Entity.EntityID)
                Accounts.ActivateFilter("Balance > 0 AND EntityID = " & Entity.EntityID)
                Dim PaymentTotal As Integer = 0
                Dim CurrentPayment As Transaction
                Dim CurrentPlan As PaymentPlan = PPlans.Find(PaymentPlanList.FindEnum.ByEntityID, Entity.EntityID)

                Dim LastDueDate As Date, NextDueDate As Date, LastPaidDueDate As Date
                Dim RequiredPayments As Integer
                Dim ActualPayments As Integer

                ' Checking starts one month after the stored due date and stops before one month
                ' from now. A stored due date three months back gives three passes: one, two and
                ' three months after it.
                NextDueDate = CurrentPlan.NextDueDate.AddMonths(1).Date
                RequiredPayments = 0
                ActualPayments = 0
                'Loop through the months which were due before "today"
                If Accounts.Count > 0 Then
                    While NextDueDate < DateNow.AddMonths(1).Date
                        LastPaidDueDate = NextDueDate 'For updating NextDue date based on last payment paid.
                        PaymentTotal = 0
                        ' Sums what was cleared against this plan in the month ending on the due
                        ' date being checked.
                        Payments.DBFind(True, TransactionList.DBFindEnum.BillPaymentsByPaymentPlanID, CurrentPlan.PaymentPlanID, 0, LastPaidDueDate.AddMonths(-1), LastPaidDueDate)
                        ' Despite the names, ActualPayments adds up what was due and
                        ' RequiredPayments adds up what was paid, both running over the months
                        ' checked.
                        ActualPayments += CurrentPlan.PaymentAmount
                        For Each CurrentPayment In Payments
                            PaymentTotal += CurrentPayment.ClrAmount
                        Next
                        RequiredPayments += PaymentTotal
                        ' Advances only when this month was fully paid and the running total paid
                        ' covers the running total due. Example: with 50 due monthly, paying 60
                        ' then 40 advances the first month; the second stays, since 40 is under 50
                        ' even though 100 covers 100.
                        If PaymentTotal >= CurrentPlan.PaymentAmount AndAlso Not ActualPayments > RequiredPayments Then
                            'if all required payments were made, update the date on the payment plan
                            CurrentPlan.NextDueDate = LastPaidDueDate
                            CurrentPlan.DBUpdate()
                        End If
                        NextDueDate = LastPaidDueDate.AddMonths(1).Date
                    End While
                Else
                    'There is no debt for this resident. De-activate the plan
                    CurrentPlan.DeactivatePlan("All debt has been paid in full.")
                End If
            Next
        Catch ex As Exception
            Results = String.Format("ProcessPaymentPlans: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Runs the import with both flags True when the interface is enabled.
    ''' </summary>
    Private Function ProcessSpillmanImport() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.SpillmanWS46InterfaceEnabled Then
                Dim SpillmanWS46 As New clSpillmanWS46
                SpillmanWS46.Import(True, True)
            End If
        Catch ex As Exception
            Results &= String.Format("ProcessSpillmanImport: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Needs both ICSWebServiceEnabled here and ICSWebServiceSyncEnabled, which Start checks before
    ''' calling. A non-empty SyncError is turned into an exception.
    ''' </summary>
    Private Function ICSWebServiceSync() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.ICSWebServiceEnabled Then
                Dim SyncError As String = ""
                Dim ICSTimeService As New ICSPhoneTimeWS
                ICSTimeService.SyncronizeAccounts(SyncError)
                If SyncError.Length > 0 Then Throw New Exception(SyncError)
            End If
        Catch ex As Exception
            Results &= String.Format("ICSWebServiceSync: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Writes the resident file only when both options are on. On failure the returned text holds
    ''' ex.ToString, stack trace included, not just the message.
    ''' </summary>
    Private Function MoneyGramDailyResidentExport() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.MoneyGramDepositV2Enabled AndAlso GlobalSettings.UserOptions.MoneyGramV2ResidentExport Then
                Dim moneyGramD2Importer As New MoneyGramV2DepositImport
                moneyGramD2Importer.ExportResidentFile()
            End If
        Catch ex As Exception
            Results = "Failed to Export Residents for MoneyGram: " & ex.ToString & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Reports the running assembly version and the database size to the web service, for the
    ''' current site and, when more than one facility exists, for each facility with a site code. It
    ''' is skipped in unit testing and when the site has no CreditCardSiteCode. Results is assigned,
    ''' not appended, so the text returned holds the last failure only.
    ''' </summary>
    Private Function UploadLockdownVersion() As String
        Dim Results As String = String.Empty
        Try
            If GlobalSettings.UserOptions.UploadLockdownVersionNumber AndAlso Not ServiceWrappers.UnitTesting Then
                If GlobalSettings.UserOptions.CreditCardSiteCode = String.Empty Then Exit Try
                Dim Version As System.Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
                Dim LastVersionUploaded As System.Version = GlobalSettings.UserOptions.LastLockdownVersionNumber
                ' Uploads only when the stored version is lower than the executing assembly's. The
                ' stored version changes only after the current site's upload succeeds, so a
                ' failed upload is retried on the next pass.
                If LastVersionUploaded.CompareTo(Version) < 0 Then

                    'May consider re-writing as a message queue. Much better than what is going on here.
                    Try

                        Dim LockdownService As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService
                        Dim VersionResponse As LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = LockdownService.UploadLockdownVersion(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.CreditCardSiteCode, Version.ToString, WSTokenManager.GetServiceAnswerComponents(Of AnswerComponents)(GetCreds))
                        If VersionResponse.ResponseCode = ResponseCodeEnum.Success Then
                            GlobalSettings.UserOptions.LastLockdownVersionNumber = Version
                        Else
                            Throw New Exception("ResponseCode: " & VersionResponse.ResponseCode & "; " & VersionResponse.Message)
                        End If

                    Catch ex As Exception
                        Results = String.Format("UploadLockdownVersion - SingleWS: {0}", ex.Message) & vbNewLine
                    End Try
                    Try
                        'Load all facilities on this database
                        Dim FacilityList As New FacilityList
                        FacilityList.DBFind(FacilityList.DBFindEnum.All, 0, True)
                        'For each facility
                        If FacilityList.Count > 1 Then
                            For Each Facility In FacilityList
                                If Facility.UserOptions.CreditCardSiteCode <> "" Then
                                    Dim ws As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService
                                    Dim resp As LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = ws.UploadLockdownVersion(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Facility.UserOptions.CreditCardSiteCode, Version.ToString, WSTokenManager.GetServiceAnswerComponents(Of AnswerComponents)(GetCreds))
                                    If resp.ResponseCode = ResponseCodeEnum.Success Then
                                    Else
                                        Throw New Exception("ResponseCode: " & resp.ResponseCode & "; " & resp.Message)
                                    End If
                                End If
                            Next
                        End If
                    Catch ex As Exception
                        Results = String.Format("UploadLockdownVersion - MultiWS: {0}", ex.Message) & vbNewLine
                    End Try
                End If
                ' Runs on every pass, whether or not the version changed.
                Try
                    Dim sizeSQL As String = "sp_spaceused"
                    Dim dbSize As String = String.Empty
                    Dim rdr As SqlDataReader

                    ' sp_spaceused returns database_size as text such as 1234.56 MB. Removing MB
                    ' leaves 1234.56 followed by a space, which is the value uploaded.
                    rdr = GlobalSettings.Database.GetReader(sizeSQL)
                    While rdr.Read()
                        dbSize = rdr.Item("database_size")
                    End While
                    rdr.Close()
                    dbSize = dbSize.Replace("MB", "")
                    Try
                        Dim LockdownService As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService
                        Dim SizeResponse As LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = LockdownService.UploadLockdownDatabaseSize(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.CreditCardSiteCode, dbSize, WSTokenManager.GetServiceAnswerComponents(Of AnswerComponents)(GetCreds))
                        If SizeResponse.ResponseCode = ResponseCodeEnum.Success Then
                        Else
                            Throw New Exception("ResponseCode: " & SizeResponse.ResponseCode & "; " & SizeResponse.Message)
                        End If

                    Catch ex As Exception
                        Results = String.Format("UploadLockdownDatabaseSize - SingleWS: {0}", ex.Message) & vbNewLine
                    End Try
                    Try
                        Dim FacilityList As New FacilityList
                        FacilityList.DBFind(FacilityList.DBFindEnum.All, 0, True)
                        'For each facility
                        If FacilityList.Count > 1 Then
                            For Each Facility In FacilityList
                                If Facility.UserOptions.CreditCardSiteCode <> "" Then
                                    Dim ws As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService
                                    Dim resp As LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = ws.UploadLockdownDatabaseSize(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Facility.UserOptions.CreditCardSiteCode, dbSize, WSTokenManager.GetServiceAnswerComponents(Of AnswerComponents)(GetCreds))
                                    If resp.ResponseCode = ResponseCodeEnum.Success Then
                                    Else
                                        Throw New Exception("ResponseCode: " & resp.ResponseCode & "; " & resp.Message)
                                    End If
                                End If
                            Next
                        End If
                    Catch ex As Exception
                        Results = String.Format("UploadLockdownDatabaseSize - MultiWS: {0}", ex.Message) & vbNewLine
                    End Try
                Catch ex As Exception
                    Results = String.Format("UploadLockdownVersion: {0}", ex.Message) & vbNewLine
                End Try
            End If
        Catch ex As Exception
            Results = String.Format("UploadLockdownVersion: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Deletes posted preorders last updated before RemoveDate and financial interface details
    ''' attempted before it. Each delete runs in its own Try, so one failing does not stop the
    ''' other. With DeleteOldDataDays of 90, rows older than 90 days go; with 0, everything older
    ''' than now goes.
    ''' </summary>
    Private Function DeleteOldData() As String

        'Delete EOD report rows beyond a certain time frame
        Dim RemoveDate As Date = DateNow.AddDays(-GlobalSettings.UserOptions.DeleteOldDataDays)
        Dim Results As String = String.Empty
        Dim preorderlst As New PreorderList
        'Preorder tool
        Try

            Dim SQLParameters As New ArrayList
            SQLParameters.Add(New SqlParameter("@RemoveDate", RemoveDate.ToString))
            GlobalSettings.Database.SQLNonQueryNoTimeout("DELETE FROM Preorders WHERE IsPosted = 1 AND  DateUpdated <  @RemoveDate", True, SQLParameters)
        Catch ex As Exception
            Results = String.Format("DeleteOldData - PreorderList: {0}", ex.Message) & vbNewLine
        End Try

        Dim finIntDetLst As New FinancialInterfaceDetailList
        Try

            Dim SQLParameters As New ArrayList
            SQLParameters.Add(New SqlParameter("@RemoveDate", RemoveDate.ToString))
            GlobalSettings.Database.SQLNonQueryNoTimeout("DELETE FROM FinancialInterfaceDetails WHERE AttemptDate <  @RemoveDate", True, SQLParameters)
        Catch ex As Exception
            Results &= String.Format("DeleteOldData - FinancialInterfaces: {0}", ex.Message) & vbNewLine
        End Try

        Return Results

    End Function

    ''' <summary>
    ''' Deletes files in the Archive subfolder of the billing folder that were created more than 60
    ''' days ago. A missing folder means nothing is done, and an exception stops the remaining
    ''' files.
    ''' </summary>
    Private Function CleanupCorrectTekArchive() As String
        Dim Results As String = String.Empty
        Try
            Dim billingArchivePath As IO.DirectoryInfo = New IO.DirectoryInfo(IO.Path.Combine(GlobalSettings.UserOptions.CorrecTekBillingFolder, "Archive"))
            If billingArchivePath.Exists Then
                For Each archivedBillFile As IO.FileInfo In billingArchivePath.GetFiles
                    If archivedBillFile.CreationTime < DateNow.AddDays(-60) Then
                        archivedBillFile.Delete()
                    End If
                Next
            End If
        Catch ex As Exception
            Results &= String.Format("CleanupCorrectTekArchive: {0}", ex.Message) & vbNewLine
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Creates each performance index at most once: its flag is set only after creation succeeds,
    ''' so a failed index is retried on the next pass. Failed index names are collected into one
    ''' admin notification with the site code, while the raw messages are joined into the result
    ''' with no separator.
    ''' </summary>
    Private Function RunPerformanceIndexes() As String
        Dim Results As String = String.Empty
        Dim ErrMsgs As String = String.Empty

        If GlobalSettings.UserOptions.PerformanceIndexTransacionTypeClearedPrimary = False Then
            Try
                GlobalSettings.Database.RunPerformanceIndexeTransactionTypeClearedPrimary()
                GlobalSettings.UserOptions.PerformanceIndexTransacionTypeClearedPrimary = True
            Catch ex As Exception
                Results &= ex.Message
                ErrMsgs &= " Transactions: IX_TransactionType_IsCleared_PrimaryEntityID"
            End Try
        End If

        If GlobalSettings.UserOptions.PerformanceIndexTransacionOrigTypeAddVoid = False Then
            Try
                GlobalSettings.Database.RunPerformanceIndexeTransacionOrigTypeAddVoid()
                GlobalSettings.UserOptions.PerformanceIndexTransacionOrigTypeAddVoid = True
            Catch ex As Exception
                Results &= ex.Message
                If ErrMsgs.Length > 0 Then
                    ErrMsgs &= ", Transactions: IX_OrigTransactionID_TransactionType_AddType_IsVoided"
                Else
                    ErrMsgs &= "Transactions: IX_OrigTransactionID_TransactionType_AddType_IsVoided"
                End If
            End Try
        End If

        If GlobalSettings.UserOptions.PerformanceIndexTransacionCashDrawerMoneyCountType = False Then
            Try
                GlobalSettings.Database.RunPerformanceIndexeTransacionCashDrawerMoneyCountType()
                GlobalSettings.UserOptions.PerformanceIndexTransacionCashDrawerMoneyCountType = True
            Catch ex As Exception
                Results &= ex.Message
                If ErrMsgs.Length > 0 Then
                    ErrMsgs &= ", IX_CashDrawerID_MoneyCountID_TransactionType"
                Else
                    ErrMsgs &= "IX_CashDrawerID_MoneyCountID_TransactionType"
                End If
            End Try
        End If

        If GlobalSettings.UserOptions.PerformanceIndexAccountNumberSubBankID = False Then
            Try
                GlobalSettings.Database.RunPerformanceIndexeAccountNumberSubBankID()
                GlobalSettings.UserOptions.PerformanceIndexAccountNumberSubBankID = True
            Catch ex As Exception
                Results &= ex.Message
                If ErrMsgs.Length > 0 Then
                    ErrMsgs &= ", Accounts: IX_Accounts_Number"
                Else
                    ErrMsgs &= "Accounts: IX_Accounts_Number"
                End If
            End Try
        End If

        If GlobalSettings.UserOptions.PerformanceIndexTransactionDetailsTransactionDetailIDPostingID = False Then
            Try
                GlobalSettings.Database.RunPerformanceIndexTransactionDetailsTransactionDetailIDPostingID()
                GlobalSettings.UserOptions.PerformanceIndexTransactionDetailsTransactionDetailIDPostingID = True
            Catch ex As Exception
                Results &= ex.Message
                If ErrMsgs.Length > 0 Then
                    ErrMsgs &= ", TransactionDetails: IX_TransactionDetails_PostingID"
                Else
                    ErrMsgs &= "TransactionDetails: IX_TransactionDetails_PostingIDW "
                End If
            End Try
        End If

        If ErrMsgs.Length > 0 Then
            'Creat Admin Notification
            Dim lt As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer
            Try
                ' The first name in ErrMsgs may start with a space, so it reads after the site
                ' code. A failure to send the notification is only logged.
                lt.CreateAdminNotificationFromLockdown("Performance Index Failure for " & GlobalSettings.UserOptions.CreditCardSiteCode & ErrMsgs)
            Catch ex As Exception
                EventLogEntry(Me.GetType(), "Failed to create Admin Notification: ", EventLogType.Error, ex)
            End Try

        End If

        Return Results
    End Function

    Private Function PerformSQLStatsUpdate() As String
        Dim Results As String = String.Empty
        Try
            ' Updates statistics when the option is on and the last update is older than
            ' SQLStatsUpdateFrequency days. Example: with 7, an update 8 days ago triggers
            ' sp_updatestats, and the stamp becomes today.
            Dim pastdaycheck As Date = DateNow.Subtract(New TimeSpan(GlobalSettings.UserOptions.SQLStatsUpdateFrequency, 0, 0, 0))
            If GlobalSettings.UserOptions.SQLStatsUpdate = True AndAlso pastdaycheck > GlobalSettings.UserOptions.LastSQLStatsUpdate Then
                GlobalSettings.Database.SQLNonQueryNoTimeout("exec sp_updatestats")
                GlobalSettings.UserOptions.LastSQLStatsUpdate = DateToday
            End If
        Catch ex As Exception
            Results = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Settles each unfinished phone time refund retry. If a matching refund was already written,
    ''' the retry is just marked complete. Otherwise a refund is billed from the phone card fund to
    ''' the resident, a FinancialInterface row is recorded with the new transaction ID, and then it
    ''' is marked complete. Any exception stops the remaining retries.
    ''' </summary>
    Private Function CleanUpPhoneTimeRefundRetries() As String
        Dim Result As String = String.Empty
        Try
            Dim rlist As New PhoneTimeRefundRetriesList
            Dim ServiceCharge As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            rlist.DBFind(False, PhoneTimeRefundRetriesList.DBFindEnum.AllNotCompleted)
            If rlist IsNot Nothing AndAlso rlist.Count > 0 Then
                Dim tl As New TransactionList
                For Each rr As PhoneTimeRefundRetries In rlist
                    tl.DBFind(True, TransactionList.DBFindEnum.PhoneTimeRefunds, rr.SecondaryEntityID)
                    Dim featl As New FinancialEntityList
                    featl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, rr.SecondaryEntityID)
                    ' A match needs the same WriteAmount and a DateWritten within the last 24
                    ' hours, compared against the date text built into the filter.
                    tl.ActivateFilter("WriteAmount = " & rr.Amount & " AND DateWritten > '" & DateNow.AddDays(-1) & "'")
                    If tl.Count > 0 Then
                        'phone time refund found: record result and set complete
                        EventLogEntry(Me.GetType, "Phone time refund retry has been posted for amount " & MoneyFormat(rr.Amount * 100) & " for inmate " & featl.Item(0).DisplayNameID, EventLogType.Information)
                        rr.IsComplete = True
                        rr.DBUpdate()
                    Else
                        'Issue refund
                        Dim transid As Long = ServiceCharge.BillInternal(Nothing, featl.Item(0), rr.Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                        EventLogEntry(Me.GetType, "Phone time refund retry has been posted for amount " & MoneyFormat(rr.Amount * 100) & " for inmate " & featl.Item(0).DisplayNameID, EventLogType.Information)
                        Dim fi As New FinancialInterface
                        fi.TransactionID = transid
                        fi.Type = FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitRefund
                        fi.DBNew()
                        rr.IsComplete = True
                        rr.DBUpdate()
                    End If
                    ' The filter is removed after each retry, so the next retry's query on the
                    ' reused list starts unfiltered.
                    tl.DeactivateFilter()
                Next
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Refund of phone time retry failed because: " & ex.Message, EventLogType.Error)
            Result = ex.Message
        End Try
        Return Result
    End Function
End Class

#End Region
