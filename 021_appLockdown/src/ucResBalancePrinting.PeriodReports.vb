' Runs the remaining checked reports of the resident screen. It is called last from RunReports
' inside its error handler, so a failure here also stops every later report. Each report takes its
' residents from GetResidents, fetches the transactions, accounts, contacts or plans it needs,
' fills the report object and passes it to ShowReport. Most lookups keyed on a resident ID list
' are skipped when that list is empty, so the report gets an empty list instead. Ranges start at
' the start date's day and end at MaxDayDate of the end date.
Imports libLockdown

''' <summary>The resident screen's reports that run over their own periods, and its letters, pins and held funds.</summary>
Partial Public Class ucResBalancePrinting

    ''' <summary>Runs the checked reports of this part after the balance reports, in the screen's order.</summary>
    Private Sub RunPeriodReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal BankAccountID As Integer)
        ' WithBalances True leaves IsResidentLevelsReport unset, unlike the Resident Levels run in
        ' RunReports.
        If chkHousingReportWLevels.Checked Then RunBalancesReport(Destination, New rptResidentBalanceLevels, "Resident Balances and Levels", BankAccountID, True, False, False, True)
        If chkResidentListID.Checked Then RunResidentListReport(Destination, New rptResidentLocations, "Resident List")
        If chkMassPhonePinReport.Checked Then
            Dim SubTitle As String = PrintedSubTitle()
            ' FullList is set, and neither title nor subtitle is given; the subtitle built above
            ' is not passed on.
            Dim Report As New rptPinPrintout With {.FullList = True}
            Report.Residents = GetResidents(SubTitle)
            ShowReport(Destination, Report, "", 1)
        End If
        ' Either box runs this once; with both checked, only the detailed form runs.
        If chkHeldFunds.Checked OrElse chkDetailedHeldFunds.Checked Then RunHeldFundsReport(Destination, chkDetailedHeldFunds.Checked)
        If chkWorkSignouts.Checked Then
            Dim Signouts As New WorkSignoutsList
            ' All sign-outs are loaded, then the period is applied as a row filter on DateOut,
            ' sorted oldest first.
            Signouts.DBFind(True, WorkSignoutsList.DBFindEnum.All, 0)
            Signouts.ActivateFilter("DateOut >= '" & CDate(dtWorkStart.Value).Date & "' AND DateOut <= '" & MaxDayDate(dtWorkEnd.Value) & "'", "DateOut ASC", DataViewRowState.CurrentRows)
            Dim Report As New rptWorkSignouts With {.ListMode = True, .TotalHoursVisible = True}
            Report.Signouts = Signouts
            Report.Title = "Work Sign-outs"
            ' This subtitle holds only the dates, without the printed line or the groups.
            Report.SubTitle = CDate(dtWorkStart.Value).ToShortDateString & " to " & CDate(dtWorkEnd.Value).ToShortDateString
            ShowReport(Destination, Report, "", 1)
        End If
        If chkUnpaidSignouts.Checked Then RunUnpaidWorkSignoutsReport(Destination, CDate(dtUnpaidStart.Value).Date, MaxDayDate(dtUnpaidEnd.Value), Nothing, Nothing, "")
        If chkBookingIDChanges.Checked Then
            Dim StartDate As Date = CDate(dtBookingIDStart.Value).Date, EndDate As Date = MaxDayDate(dtBookingIDEnd.Value)
            Dim SubTitle As String = PrintedSubTitle()
            Dim Residents As FinancialEntityList = GetResidents(SubTitle)
            Dim Transactions As New TransactionList
            ' Only the chosen residents' transactions in the period are fetched; with no residents
            ' the query is skipped.
            If Residents.Count > 0 Then Transactions.DBFind(True, TransactionList.DBFindEnum.ResBalanceTransactionsInvolvingEntitiesInList, Residents.BuildEntityIDListString, 0, StartDate, EndDate, -1, -1, Nothing)
            Dim Report As New rptResidentsBookingIDTrans With {.StartDate = StartDate, .EndDate = EndDate}
            Report.Transactions = Transactions
            Report.Residents = Residents
            Report.Title = "Booking ID Transactions"
            Report.SubTitle = StartDate.ToShortDateString & " to " & EndDate.ToShortDateString & vbCrLf & SubTitle
            ShowReport(Destination, Report, "", 1)
        End If
        If chkOldResidentDebtCollection.Checked Then RunOldDebtCollectionReport(Destination, CDate(dtOldResidentDebtStart.Value).Date, MaxDayDate(dtOldResidentDebtEnd.Value), BankAccountID)
        If chkBalanceDetailList.Checked Then
            Dim StartDate As Date = CDate(dtDetailListStart.Value).Date, EndDate As Date = MaxDayDate(dtDetailListEnd.Value)
            Dim SubTitle As String = PrintedSubTitle()
            Dim Residents As FinancialEntityList = GetResidents(SubTitle)
            Dim Transactions As New TransactionList
            ' This is the same lookup as the booking ID report, handed to a different report.
            If Residents.Count > 0 Then Transactions.DBFind(True, TransactionList.DBFindEnum.ResBalanceTransactionsInvolvingEntitiesInList, Residents.BuildEntityIDListString, 0, StartDate, EndDate, -1, -1, Nothing)
            Dim Report As New rptResTransList
            Report.Transactions = Transactions
            Report.Residents = Residents
            Report.Title = "Resident Balance Details"
            Report.SubTitle = StartDate.ToShortDateString & " to " & EndDate.ToShortDateString & vbCrLf & SubTitle
            ShowReport(Destination, Report, "", 1)
        End If
        If chkOutstandingDebt.Checked Then
            Dim SubTitle As String = PrintedSubTitle()
            Dim Residents As FinancialEntityList = GetResidents(SubTitle)
            Dim Bills As New TransactionList
            If Residents.Count > 0 Then Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBills_Debt_PrimaryEntityIDInList, Residents.BuildEntityIDListString)
            ' Days is 0 when the aging day limit is off.
            Dim Report As New rptOutstandingDebt With {.Days = If(chkUseAgingDebtDays.Checked, CInt(nmAgingDebtDays.Value), 0), .Entitylist = Residents, .Transactions = Bills}
            Report.Title = "Aging Debt"
            Report.SubTitle = SubTitle
            ShowReport(Destination, Report, "", 1)
        End If
        If chkAllTRIPDebts.Checked Then
            Dim SubTitle As String = PrintedSubTitle()
            Dim Residents As FinancialEntityList = GetResidents(SubTitle)
            Dim Transfers As New TransactionList
            ' Transfers are loaded for everyone; only Residents follows the screen's choices.
            Transfers.DBFind(True, TransactionList.DBFindEnum.AllTRIPDebtTransfers, 0)
            Dim Report As New rptAllTRIPDebts With {.Residents = Residents, .Transactions = Transfers}
            Report.Title = "All TRIP Debts"
            Report.SubTitle = SubTitle
            ShowReport(Destination, Report, "", 1)
        End If
        If chkTotalAmountScheduledPaymentHistory.Checked Then
            Dim SubTitle As String = PrintedSubTitle()
            Dim Residents As FinancialEntityList = GetResidents(SubTitle)
            Dim Scheduled As New AutoTransactionList
            ' Active plans of the chosen residents are loaded. Their IDs form a list such as
            ' "(12,15)" for the bills lookup, which is skipped when no plan is found.
            Scheduled.DBFind(AutoTransactionList.DBFindEnum.ActiveByResidentIDList, Residents.BuildEntityIDListString)
            Dim IDs As New List(Of String)
            For Each Item As AutoTransaction In Scheduled
                IDs.Add(CStr(Item.AutoTransactionID))
            Next
            Dim Bills As New TransactionList
            If IDs.Count > 0 Then Bills.DBFind(True, TransactionList.DBFindEnum.BillsByAutoTransactionIDList, "(" & String.Join(",", IDs) & ")")
            Dim Report As New rptTotalAmountPayments With {.AutoTransactions = Scheduled, .Transactions = Bills}
            Report.Residents = Residents
            Report.Title = "Total Amount Scheduled Payment History"
            Report.SubTitle = SubTitle
            ShowReport(Destination, Report, "", 1)
        End If
        If chkResidentsWithoutSSNorAddress.Checked Then RunMissingTRIPFieldsReport(Destination)
        ' Letters span a fixed early date to now, in the mode picked by clicking its label. The
        ' subtitle GetResidents builds is discarded.
        If chkDebtLetters.Checked Then RunDebtLetterReport(Destination, GetResidents(""), False, #1/1/1900#, Date.Now, _DebtLetterMode)
    End Sub

    ''' <summary>The money held on each resident's account and not yet released, with (Detailed) each hold.</summary>
    Private Sub RunHeldFundsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Detailed As Boolean)
        Dim SubTitle As String = PrintedSubTitle()
        Dim Holds As New TransactionList
        ' All unreleased holds are loaded once; the filter below reuses them for each resident
        ' instead of querying per resident.
        Holds.DBFind(True, TransactionList.DBFindEnum.UnreleasedHolds, 0)
        Dim Rows As New ArrayList
        For Each Resident As FinancialEntity In GetResidents(SubTitle)
            ' Each filter replaces the last one, so Holds shows only the current resident's holds,
            ' oldest first.
            Holds.ActivateFilter("PrimaryEntityID = " & Resident.EntityID, "DatePosted ASC", DataViewRowState.CurrentRows)
            ' Residents with no holds get no row.
            If Holds.Count = 0 Then Continue For
            If Detailed Then
                For Each Hold As Transaction In Holds
                    ' Detailed rows give one line per hold, with the hold's DatePosted as its
                    ' release date.
                    Rows.Add(New rptResidentHolds.ReportModel With {.ResidentID = Resident.ResidentIDString, .ResidentName = Resident.DisplayName, .ReleaseDate = Hold.DatePosted.ToShortDateString, .HoldAmount = Hold.WriteAmount / 100})
                Next
            Else
                ' WriteAmount is summed as a Long and divided by 100 once: holds of 1250 and 300
                ' give 1550 and a HoldAmount of 15.5.
                Dim Total As Long = 0
                For Each Hold As Transaction In Holds
                    Total += Hold.WriteAmount
                Next
                Rows.Add(New rptResidentHolds.ReportModel With {.ResidentID = Resident.ResidentIDString, .ResidentName = Resident.DisplayName, .ReleaseDate = "", .HoldAmount = Total / 100})
            End If
        Next
        Dim Report As New rptResidentHolds
        Report.Residents = Rows
        Report.Title = If(Detailed, "Detailed Held Funds", "Held Funds")
        Report.SubTitle = SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>The debts of the period still open, of the residents chosen, with what was collected on them.</summary>
    Private Sub RunOldDebtCollectionReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim SubTitle As String = PrintedSubTitle()
        Dim Residents As FinancialEntityList = GetResidents(SubTitle)
        Dim Bills As New TransactionList
        Dim Payments As New TransactionList
        If Residents.Count > 0 Then
            Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBills_Debt_PrimaryEntityIDInList, Residents.BuildEntityIDListString)
            ' Only bills posted within the period are kept; the payments below are not narrowed by
            ' date.
            Bills.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
            Payments.DBFind(True, TransactionList.DBFindEnum.ActiveBillPaymentsByEntityIDList, Residents.BuildEntityIDListString)
        End If
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        Dim Report As New rptOldDebtCollection With {.StartDate = StartDate, .EndDate = EndDate, .Residents = Residents, .Accounts = Accounts, .OpenTransactions = Bills}
        Report.Transactions = Payments
        Report.Title = "Old Resident Debt Collection"
        Report.SubTitle = StartDate.ToShortDateString & " to " & EndDate.ToShortDateString & vbCrLf & SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>The residents TRIP cannot take: those without a valid SSN or without a home street address.</summary>
    Private Sub RunMissingTRIPFieldsReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim SubTitle As String = PrintedSubTitle()
        Dim Residents As FinancialEntityList = GetResidents(SubTitle)
        Dim Contacts As New ContactList
        If Residents.Count > 0 Then Contacts.DBFind(True, ContactList.DBFindEnum.EntityIDList, Residents.BuildEntityIDListString)
        ' Starting with -1 keeps the IN list below from being empty, even when every resident has
        ' both fields.
        Dim Missing As New List(Of String) From {"-1"}
        For Each Resident As FinancialEntity In Residents
            ' The per-resident filter keeps only contacts with a non-empty home street; none left
            ' means the address is missing.
            Contacts.ActivateFilter("EntityID = " & Resident.EntityID & " AND HomeStreet <> ''", "", DataViewRowState.CurrentRows)
            If Not Resident.IsSSNValid OrElse Contacts.Count = 0 Then Missing.Add(CStr(Resident.EntityID))
        Next
        ' The resident filter is replaced so only the missing residents remain, with the screen's
        ' sort applied again.
        Residents.ActivateFilter("EntityID IN (" & String.Join(",", Missing) & ")", GetFilterString(optSort.CheckedIndex), DataViewRowState.CurrentRows)
        Dim Report As New rptResidentLocations
        Report.Residents = Residents
        Report.Title = "Missing TRIP Fields"
        Report.SubTitle = SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

End Class
