''' <summary>
''' Lets the user pick a date and time range, either by hand or from a quick-date list, and tick any
''' number of financial reports, then builds each ticked report and sends it to the screen or the
''' printer. Start puts today in both date pickers and fills the quick-date list. Picking a quick
''' date fills the pickers through QuickDateApply, and editing a picker by hand sets the list back
''' to its blank item; two flags stop these two paths from undoing each other. RunReports joins
''' pickers and time boxes into one start and one end moment, then loads data for each ticked report
''' in turn while a wait form is shown.
''' </summary>
Public Class ucPRITANIXReporting

    ''' <summary>
    ''' The numbers are stored as each list item's DataValue and read back in QuickDateApply, so a
    ''' range is chosen by value, not by list position; the list shows the items in a different
    ''' order from these numbers.
    ''' </summary>
    Private Enum QuickDates As Integer
        Unspecified = 0
        Today = 1
        WeekToDate = 2
        LastWeek = 3
        MonthToDate = 4
        LastMonth = 5
        YearToDate = 6
        Last4FullWeeks = 7
    End Enum

    ''' <summary>
    ''' True while QuickDateApply writes the pickers, so their ValueChanged handlers do not treat
    ''' the change as a manual edit and reset the quick-date list.
    ''' </summary>
    Private _bSettingQuickDate As Boolean = False
    ''' <summary>
    ''' True during Start, so the first assignments to the pickers are not treated as manual edits
    ''' either.
    ''' </summary>
    Private _bLoading As Boolean = False

    ''' <summary>
    ''' Must run before the user works with the control; the flag stays set until the list is
    ''' filled, and selecting the default item then fills the pickers again through
    ''' SelectionChanged.
    ''' </summary>
    Public Sub Start()
        Me._bLoading = True
        Me.dtStartDate.Value = Date.Today.Date
        Me.dtEndDate.Value = Date.Today.Date
        Me.DisplayQuickDates()
        Me._bLoading = False
    End Sub

    ''' <summary>
    ''' Index 0 is the blank Unspecified item and index 1 must stay Today, because the pickers'
    ''' handlers and the default selection at the end rely on those positions.
    ''' </summary>
    Private Sub DisplayQuickDates()
        Dim vli As Infragistics.Win.ValueListItem

        Me.cmbQuickDates.Items.Clear()

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = " "
        vli.DataValue = ucPRITANIXReporting.QuickDates.Unspecified
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Today"
        vli.DataValue = ucPRITANIXReporting.QuickDates.Today
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Week To Date"
        vli.DataValue = ucPRITANIXReporting.QuickDates.WeekToDate
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Month To Date"
        vli.DataValue = ucPRITANIXReporting.QuickDates.MonthToDate
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Year To Date"
        vli.DataValue = ucPRITANIXReporting.QuickDates.YearToDate
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Last Week"
        vli.DataValue = ucPRITANIXReporting.QuickDates.LastWeek
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Last Month"
        vli.DataValue = ucPRITANIXReporting.QuickDates.LastMonth
        Me.cmbQuickDates.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Last 4 Full Weeks"
        vli.DataValue = ucPRITANIXReporting.QuickDates.Last4FullWeeks
        Me.cmbQuickDates.Items.Add(vli)

        ' default selection is 'Today'
        Me.cmbQuickDates.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Both buttons share one path and differ only in where ShowReport sends each report.
    ''' </summary>
    Private Sub cmdView_Click(sender As System.Object, e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    ''' <summary>
    ''' The cast throws an InvalidCastException unless the control is hosted on Form1, whose
    ''' DisplayStack closes this screen.
    ''' </summary>
    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, appLockdown.Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Each ticked checkbox runs its own independent block, in the order below, and each report is
    ''' built and handed to ShowReport before the next one loads. The Try has no Catch, so an error
    ''' in any block stops the rest and goes to the caller, but the Finally still closes the wait
    ''' form.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)

        Dim dtStart, dtEnd As DateTime
        Dim E As FinancialEntityList = New FinancialEntityList
        Dim lQuarter As Integer = 0
        Dim bAllEntities As Boolean = False
        Dim frmProgress As frmWait
        Dim loTrans As PRITANIXTransactionList
        Dim lBegDebitTotal, lBegCreditTotal As Integer
        Dim loOffenderTrakGL As rptOffenderTrakGL
        Dim loChecks As TransactionList
        Dim loCheckRegister As rptCheckRegisterPRITANIX
        Dim tItem As Transaction
        Dim loTrans2 As TransactionList
        Dim loCashDrawerDisbursement As rptCashDisbursementsPRITANIX
        Dim loTrans3 As TransactionList
        Dim loMoneyReceiptsPRITANIX As rptMoneyReceiptsPRITANIX
        Dim loTrans4 As TransactionList
        Dim loMoneyReceiptsPRITANIXDaily As rptMoneyReceiptsPRITANIX
        Dim loTransDaily As TransactionList
        Dim loMoneyReceiptsPRITANIXSubtotals As rptMoneyReceiptsPRITANIX
        Dim lCommDailySales As rptCommissaryDailySales
        Dim lCommTotals As rptCommissaryTotals
        Dim loEntities As FinancialEntityList
        Dim lInmateTrans As rptInmateTransactions
        Dim loEntities2 As FinancialEntityList
        Dim loTrans5 As TransactionList
        Dim sFilter As String
        Dim loCommAdj As rptTransactions
        Dim loTrans6 As TransactionList
        Dim loTrans7 As TransactionList
        Dim lTrans As Transaction

        Try

            ' The picker's date and the time box text are joined into one string and converted
            ' back to a DateTime, so the time typed in the From and To boxes bounds the range.
            dtStart = CDate(Me.dtStartDate.Value).ToShortDateString & " " & Me.tmFrom.Text.Trim
            dtEnd = CDate(Me.dtEndDate.Value).ToShortDateString & " " & Me.tmTo.Text.Trim
            ' The end time from the box is to the second, so 998 ms are added to include rows
            ' posted within that last second; an end of 11:59:59 PM becomes 23:59:59.998.
            dtEnd = dtEnd.AddMilliseconds(998)

            ' Shown before any query runs and refreshed at once so its text is drawn while the UI
            ' thread is busy with the reports.
            frmProgress = New frmWait
            frmProgress.Message = "Preparing Reports"
            frmProgress.Show()
            frmProgress.Refresh()

            ' * G/L Report
            ' *********************************************************************************************
            If Me.chkGLReport.Checked Then

                loTrans = New PRITANIXTransactionList
                ' The account filter is wrapped in % wildcards, so an empty filter box matches
                ' every account.
                loTrans.DBFind(True, PRITANIXTransactionList.DBFindEnum.AccountMatch, "%" & Me.txtGLAcctFilter.Text.Trim & "%", dtStart, dtEnd)
                ' This second call passes False where the first passes True, so its single-entry
                ' rows are loaded into the same list the report receives.
                loTrans.DBFind(False, PRITANIXTransactionList.DBFindEnum.ExcludeAccountMatchSingleEntry, 0, dtStart, dtEnd)
                ' The opening balances are the sums of WriteAmount posted strictly before the
                ' start moment, once for rows whose debit account matches the filter and once for
                ' credit, using the same wildcard match as the list above.
                lBegDebitTotal = DBToInteger(libLockdown.Globals.GlobalSettings.Database.SQLScalar("SELECT SUM(WriteAmount) FROM PRITANIXTransactions WHERE DatePosted < '" & dtStart.ToString("yyyy-MM-dd HH:mm:ss.fff") & "' AND DebitAccount LIKE '%" & EscapeQuotes(Me.txtGLAcctFilter.Text.Trim) & "%'"))
                lBegCreditTotal = DBToInteger(libLockdown.Globals.GlobalSettings.Database.SQLScalar("SELECT SUM(WriteAmount) FROM PRITANIXTransactions WHERE DatePosted < '" & dtStart.ToString("yyyy-MM-dd HH:mm:ss.fff") & "' AND CreditAccount LIKE '%" & EscapeQuotes(Me.txtGLAcctFilter.Text.Trim) & "%'"))

                ' The report gets both opening totals, the transactions in range and the filter
                ' text to print.
                loOffenderTrakGL = New rptOffenderTrakGL
                loOffenderTrakGL.BegDebitAmount = lBegDebitTotal
                loOffenderTrakGL.BegCreditAmount = lBegCreditTotal
                loOffenderTrakGL.PRITANIXTransactions = loTrans
                loOffenderTrakGL.Title = "Lockdown GL Report"
                loOffenderTrakGL.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString()

                loOffenderTrakGL.Filter = Me.txtGLAcctFilter.Text.Trim
                ShowReport(Destination, loOffenderTrakGL, "", 1)

            End If

            ' * Check Register
            ' *********************************************************************************************
            If Me.chkCheckRegister.Checked Then

                loChecks = New TransactionList
                ' Checks are loaded first; the loop then adds each voided check's void entries,
                ' found by passing the transaction itself.
                loChecks.DBFind(True, TransactionList.DBFindEnum.AllChecks, 0, 0, dtStart, dtEnd)
                For Each tItem In loChecks
                    If tItem.IsVoided Then
                        loChecks.DBFind(False, TransactionList.DBFindEnum.VoidsForTransaction, tItem)
                    End If
                Next
                ' Sorting by date and then check number places the added void entries among the
                ' checks in posting order.
                loChecks.ActivateFilter("", "DatePosted ASC, CheckNumber ASC", DataViewRowState.CurrentRows)

                loCheckRegister = New rptCheckRegisterPRITANIX
                loCheckRegister.Transactions = loChecks
                loCheckRegister.Title = "Check Register"
                loCheckRegister.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString

                ShowReport(Destination, loCheckRegister, "", 1)

            End If

            ' * Cash Disbursements for Drawer
            ' *********************************************************************************************
            If Me.chkCashDisbursement.Checked Then

                loTrans2 = New TransactionList
                loTrans2.DBFind(True, TransactionList.DBFindEnum.AllCashDisbursements, 0, 0, dtStart, dtEnd)

                loCashDrawerDisbursement = New rptCashDisbursementsPRITANIX
                loCashDrawerDisbursement.Transactions = loTrans2
                loCashDrawerDisbursement.Title = "Cash Drawer Disbursements"
                loCashDrawerDisbursement.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString

                ShowReport(Destination, loCashDrawerDisbursement, "", 1)

            End If

            ' * Cash Report
            ' *********************************************************************************************
            If Me.chkCashReport.Checked Then

                loTrans3 = New TransactionList
                ' The third argument is False here and True for both daily reports below, so this
                ' plain cash report loads receipts under a different option.
                loTrans3.DBFind(True, TransactionList.DBFindEnum.AllMoneyReceipts, False, 0, dtStart, dtEnd)

                loMoneyReceiptsPRITANIX = New rptMoneyReceiptsPRITANIX
                loMoneyReceiptsPRITANIX.Transactions = loTrans3
                loMoneyReceiptsPRITANIX.Title = "Cash" & " Report"
                loMoneyReceiptsPRITANIX.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString

                ShowReport(Destination, loMoneyReceiptsPRITANIX, "", 1)

            End If


            ' * Cash Report Details with Daily Subtotals
            '*************************************************************************************************
            If Me.chkMoneyReceiptsDaily.Checked Then

                loTrans4 = New TransactionList
                ' Same query and report class as the summary below; the difference lies in the
                ' settings made on the report afterwards.
                loTrans4.DBFind(True, TransactionList.DBFindEnum.AllMoneyReceipts, True, 0, dtStart, dtEnd)


                loMoneyReceiptsPRITANIXDaily = New rptMoneyReceiptsPRITANIX
                loMoneyReceiptsPRITANIXDaily.Transactions = loTrans4
                loMoneyReceiptsPRITANIXDaily.Title = "Cash Report Details w/Daily Subtotals"
                loMoneyReceiptsPRITANIXDaily.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                loMoneyReceiptsPRITANIXDaily.IncludeDailySubtotals = True


                ShowReport(Destination, loMoneyReceiptsPRITANIXDaily, "", 1)
            End If


            ' * Cash Report Summary with Daily Subtotals
            '*************************************************************************************************
            If Me.chkMoneyReceiptsDailySubtotals.Checked Then

                loTransDaily = New TransactionList
                loTransDaily.DBFind(True, TransactionList.DBFindEnum.AllMoneyReceipts, True, 0, dtStart, dtEnd)


                loMoneyReceiptsPRITANIXSubtotals = New rptMoneyReceiptsPRITANIX
                ' With details off and daily subtotals on, this copy of the money receipts report
                ' prints only the per-day totals.
                loMoneyReceiptsPRITANIXSubtotals.IncludeDetails = False      ' Summary Only
                loMoneyReceiptsPRITANIXSubtotals.Transactions = loTransDaily
                loMoneyReceiptsPRITANIXSubtotals.Title = "Cash Report Daily Subtotals"
                loMoneyReceiptsPRITANIXSubtotals.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                loMoneyReceiptsPRITANIXSubtotals.IncludeDailySubtotals = True

                ShowReport(Destination, loMoneyReceiptsPRITANIXSubtotals, "", 1)

            End If

            ' * Commissary Daily Sales Report
            ' *********************************************************************************************
            If Me.chkCommissaryDailySales.Checked Then

                ' No list is loaded here; the report gets the range and the location text and
                ' works from those.
                lCommDailySales = New rptCommissaryDailySales
                lCommDailySales.IncludeDailySubtotals = True
                lCommDailySales.StartDate = dtStart
                lCommDailySales.EndDate = dtEnd
                lCommDailySales.Title = "Commissary Daily Sales"
                lCommDailySales.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                lCommDailySales.Filter = Me.txtLocation.Text.Trim

                ShowReport(Destination, lCommDailySales, "", 1)

            End If

            ' * Commissary Totals
            ' *********************************************************************************************
            If Me.chkCommissaryTotals.Checked Then

                ' The totals cover every resident entity and ignore the date range, so the
                ' subtitle shows the moment the report was run.
                lCommTotals = New rptCommissaryTotals
                loEntities = New FinancialEntityList
                loEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)

                If Me.txtDorm.Text.Trim.Length > 0 Then
                    ' A dorm entry matches by prefix on Location1, and apostrophes are doubled so
                    ' the text stays valid inside the filter expression.
                    loEntities.ActivateFilter("Location1 like '" & Me.txtDorm.Text.Trim.Replace("'", "''") & "%'", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC", DataViewRowState.CurrentRows)
                    lCommTotals.SubTitle = "For " & Date.Now & ", " & "Dorm: " & Me.txtDorm.Text.Trim
                Else
                    ' With no dorm given, an empty filter keeps every resident but still applies
                    ' the same location and last-name sort.
                    loEntities.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC", DataViewRowState.CurrentRows)
                    lCommTotals.SubTitle = "For " & Date.Now & ", " & "All Dorms"
                End If

                lCommTotals.Entities = loEntities
                lCommTotals.Title = "Commissary Totals"

                ShowReport(Destination, lCommTotals, "", 1)

            End If

            ' * Inmate Transactions
            ' *********************************************************************************************
            If Me.chkInmateTransactions.Checked Then

                lInmateTrans = New rptInmateTransactions
                loEntities2 = New FinancialEntityList
                loTrans5 = New TransactionList
                ' Unlike the other queries, the range is passed here as strings.
                loTrans5.DBFind(True, TransactionList.DBFindEnum.AllTransactions, 0, 0, dtStart.ToString, dtEnd.ToString)
                loEntities2.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)

                ' BuildEntityIDListString is placed right after IN, so it must yield a
                ' parenthesised list of IDs; a transaction is kept when either its primary or its
                ' secondary entity is a resident.
                sFilter = "(PrimaryEntityID IN " & loEntities2.BuildEntityIDListString() & " OR SecEntityID IN " & loEntities2.BuildEntityIDListString()
                ' The NOT IN list leaves out charitable contribution awards and transfers out to
                ' commissary and institutional accounts, each with its setoff, clear and transfer
                ' variants.
                sFilter &= ") AND TransactionType NOT IN ("
                sFilter &= CStr(Transaction.TransactionType.AwardFunds_BusinessCharitableContribution) & ","
                sFilter &= CStr(Transaction.TransactionType.AwardFunds_BusinessCharitableContributionSetoff) & ","
                sFilter &= CStr(Transaction.TransactionType.AwardFunds_BusinessCharitableContributionClear) & ","
                sFilter &= CStr(Transaction.TransactionType.AwardFunds_BusinessCharitableContributionClearSetoff) & ","
                sFilter &= CStr(Transaction.TransactionType.AwardFunds_BusinessCharitableContributionClearTransfer) & ","
                sFilter &= CStr(Transaction.TransactionType.AwardFunds_BusinessCharitableContributionClearTransferSetoff) & ","

                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_Commissary) & ","
                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_CommissarySetoff) & ","
                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_CommissaryClear) & ","
                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_CommissaryClearSetoff) & ","

                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_Institutional) & ","
                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_InstitutionalSetoff) & ","
                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_InstitutionalClear) & ","
                sFilter &= CStr(Transaction.TransactionType.TransferOutFunds_InstitutionalClearSetoff) & ")"

                ' The filter and the date sort are applied to the loaded list; the database query
                ' itself returned every transaction in the range.
                loTrans5.ActivateFilter(sFilter, "DatePosted ASC", DataViewRowState.CurrentRows)
                lInmateTrans.Title = "Inmate Trust Account" & " - " & "Transactions"
                lInmateTrans.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                lInmateTrans.Transactions = loTrans5
                ShowReport(Destination, lInmateTrans, "", 1)

            End If

            ' * Commissary Adjustments
            ' *********************************************************************************************
            If Me.chkCommissaryAdjustments.Checked Then
                loCommAdj = New rptTransactions
                loTrans6 = New TransactionList
                ' loTrans7 starts empty and collects only the transactions picked by the loop
                ' below.
                loTrans7 = New TransactionList
                loTrans7.Clear()
                loTrans6.DBFind(True, TransactionList.DBFindEnum.InventoryAdjustmentsAll, 0, 0, dtStart, dtEnd)
                ' Only adjustments with a negative ClrAmount are kept; the loop then walks this
                ' filtered list.
                loTrans6.ActivateFilter("ClrAmount < 0", "", DataViewRowState.CurrentRows)
                For Each lTrans In loTrans6
                    ' Each kept adjustment is loaded again by its ID with False, so every row is
                    ' added to loTrans7 rather than replacing it.
                    loTrans7.DBFind(False, TransactionList.DBFindEnum.TransactionByID, lTrans.TransactionID)
                Next
                loTrans7.ActivateFilter("", "DatePosted ASC", DataViewRowState.CurrentRows)
                loCommAdj.Transactions = loTrans7
                loCommAdj.Title = "Commissary Adjustments"
                loCommAdj.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                ShowReport(Destination, loCommAdj, "", 1)
            End If

            ' * Phone Cards Sold
            '*************************************************************************************************
            If Me.chkPhoneCardsSold.Checked Then
                Dim rpt As New rptPhoneCardsSold
                Dim RPList As New ResidentPropertyList
                Dim PGroupList As New PropertyGroupList
                ' The group name comes from the user options; with no match the message is shown
                ' and only this report is skipped, the others still run.
                PGroupList.DBFind(PropertyGroupList.DBFindEnum.ByGroupName, libLockdown.Globals.GlobalSettings.UserOptions.PhoneCardGroup(""))
                If PGroupList.Count = 0 Then
                    MessageBox.Show("No Phone Card group assigned", "No Group Assigned")
                Else
                    ' The first group found supplies the group ID whose property rows in the range
                    ' are sold phone cards.
                    RPList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupID, PGroupList.Item(0).PropertyGroupID, 0, dtStart, dtEnd, 0)
                    rpt.PhoneCards = RPList
                    rpt.StartDate = dtStart
                    rpt.EndDate = dtEnd
                    rpt.Title = "Phone Cards Sold"
                    rpt.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                    ShowReport(Destination, rpt, "", 1)
                End If
            End If

            ' * PRITANIX View
            '*************************************************************************************************
            If Me.chkPRITANIXView.Checked Then
                Dim rptPRITANIXView As New rptPRITANIXViewDump
                Dim PRITANIXList As New PRITANIXTransactionList
                PRITANIXList.DBFind(True, PRITANIXTransactionList.DBFindEnum.PRITANIXView, "", dtStart, dtEnd)
                ' The dump is ordered by TransactionID rather than by date.
                PRITANIXList.ActivateFilter("", "TransactionID ASC", DataViewRowState.CurrentRows)
                rptPRITANIXView.PRITANIXTransactions = PRITANIXList
                rptPRITANIXView.Title = "PRITANIX View"
                rptPRITANIXView.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                ShowReport(Destination, rptPRITANIXView, "", 1)
            End If

            ' * PRITANIX View Summary
            '*************************************************************************************************
            If Me.chkPRITANIXViewSummary.Checked Then
                Dim rptPRITANIXView As New rptPRITANIXViewSummary
                Dim PRITANIXList As New PRITANIXTransactionList
                ' The summary ignores the typed times and widens the range to whole days, from
                ' midnight on the start date to 11:59:59 PM on the end date; a range from 8:00 AM
                ' to 5:00 PM becomes the full day.
                PRITANIXList.DBFind(True, PRITANIXTransactionList.DBFindEnum.PRITANIXView, "", CDate(dtStart.ToShortDateString.Trim & " 12:00:00 AM"), CDate(dtEnd.ToShortDateString.Trim & " 11:59:59 PM"))
                rptPRITANIXView.PRITANIXViewItems = PRITANIXList
                ' The report is given the same whole-day bounds used for the query, while the
                ' subtitle still shows the typed times.
                rptPRITANIXView._DateEnd = CDate(dtEnd.ToShortDateString.Trim & " 11:59:59 PM")
                rptPRITANIXView._DateStart = CDate(dtStart.ToShortDateString.Trim & " 12:00:00 AM")
                rptPRITANIXView.Title = "Data Dump Summary Report"
                rptPRITANIXView.SubTitle = "For " & dtStart.ToString & " to " & dtEnd.ToString
                ShowReport(Destination, rptPRITANIXView, "", 1)
            End If

            ' * Positive Pay
            '*************************************************************************************************
            If Me.chkPositivePay.Checked Then
                Dim rpt As New rptPositivePay
                Dim tlist As New TransactionList
                ' Same checks query as the check register, but without void entries added or any
                ' extra sort.
                tlist.DBFind(True, TransactionList.DBFindEnum.AllChecks, 0, 0, dtStart, dtEnd)
                rpt.Checks = tlist
                rpt.SubTitle = "From " & dtStart.ToString & " to " & dtEnd.ToString
                rpt.Title = "Positive Pay"
                ShowReport(Destination, rpt, "", 1)
            End If

        Finally
            ' The form is only created after the dates parse, so it can still be Nothing if the
            ' conversion above failed.
            If Not IsNothing(frmProgress) Then frmProgress.Close()
        End Try

    End Sub

    ''' <summary>
    ''' A manual pick can reach QuickDateApply through both handlers; writing the same range twice
    ''' leaves the same result.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        ' this only happens when the user manually does it
        Me.QuickDateApply()
    End Sub

    ''' <summary>
    ''' This is the path used when DisplayQuickDates selects Today during Start.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChanged(sender As Object, e As System.EventArgs) Handles cmbQuickDates.SelectionChanged
        ' this happens when the user does it manually and when the program does it to set initial selection
        Me.QuickDateApply()
    End Sub

    ''' <summary>
    ''' Computes the range of the chosen item from today's date and writes it into both pickers; the
    ''' blank item at index 0 leaves them as they are. Weeks run Sunday to Saturday because
    ''' DayOfWeek counts Sunday as 0.
    ''' </summary>
    Private Sub QuickDateApply()
        ' if the first item is item is selected, nothing happens
        If Me.cmbQuickDates.SelectedIndex > 0 Then
            ' make sure changing start or end date does not reset the quick date to unspecifiied
            Me._bSettingQuickDate = True
            ' The current picker values are the fallback if the item's value matches no case.
            Dim vStartDate As Date = Me.dtStartDate.Value
            Dim vEndDate As Date = Me.dtEndDate.Value
            Select Case CType(Me.cmbQuickDates.SelectedItem.DataValue, ucPRITANIXReporting.QuickDates)
                Case ucPRITANIXReporting.QuickDates.LastMonth
                    ' In January the previous month is December of the year before; the end is the
                    ' day before the first of this month, so in March the range runs from 1
                    ' February to the last day of February.
                    If Date.Today.Month = 1 Then
                        vStartDate = New Date(Date.Today.Year - 1, 12, 1)
                    Else
                        vStartDate = New Date(Date.Today.Year, Date.Today.Month - 1, 1)
                    End If
                    vEndDate = New Date(Date.Today.Year, Date.Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))
                Case ucPRITANIXReporting.QuickDates.LastWeek
                    ' Steps back to this week's Sunday and then seven days more: on a Wednesday
                    ' (DayOfWeek 3) it goes back 10 days to last week's Sunday and ends six days
                    ' later on Saturday.
                    vStartDate = Date.Today.Subtract(New TimeSpan(Date.Today.DayOfWeek + 7, 0, 0, 0))
                    vEndDate = vStartDate.Add(New TimeSpan(6, 0, 0, 0))
                Case ucPRITANIXReporting.QuickDates.MonthToDate
                    ' Subtracting Day - 1 days lands on the first of the month; on the 15th it
                    ' goes back 14 days.
                    vStartDate = Date.Today.Subtract(New TimeSpan(Date.Today.Day - 1, 0, 0, 0))
                    vEndDate = Date.Today
                Case ucPRITANIXReporting.QuickDates.Today
                    vStartDate = Date.Today
                    vEndDate = Date.Today
                Case ucPRITANIXReporting.QuickDates.Last4FullWeeks
                    ' The end first becomes this week's Sunday, and the start is 28 days earlier,
                    ' the Sunday four full weeks back.
                    vEndDate = Date.Today.Subtract(New TimeSpan(Date.Today.DayOfWeek, 0, 0, 0))
                    vStartDate = vEndDate.Subtract(New TimeSpan(28, 0, 0, 0))
                    ' The end then moves from Sunday midnight to 11:00 PM on Saturday, so the
                    ' pickers show Saturday; RunReports keeps only the date part of the picker.
                    vEndDate = vEndDate.Subtract(New TimeSpan(1, 0, 0)) ' go back one hour to set to the day before
                Case ucPRITANIXReporting.QuickDates.WeekToDate
                    ' Week to date runs from this week's Sunday to today; on a Sunday both are
                    ' today.
                    vStartDate = Date.Today.Subtract(New TimeSpan(CInt(Date.Today.DayOfWeek), 0, 0, 0))
                    vEndDate = Date.Today
                Case ucPRITANIXReporting.QuickDates.YearToDate
                    ' Subtracting DayOfYear - 1 days lands on 1 January; on day 40 it goes back 39
                    ' days.
                    vStartDate = Date.Today.Subtract(New TimeSpan(Date.Today.DayOfYear - 1, 0, 0, 0))
                    vEndDate = Date.Today
            End Select
            ' Both pickers are written while the flag is set, so their handlers leave the
            ' quick-date list as it is.
            Me.dtStartDate.Value = vStartDate
            Me.dtEndDate.Value = vEndDate
            Me._bSettingQuickDate = False
        End If
    End Sub

    Private Sub UltraLabel1_Click(sender As System.Object, e As System.EventArgs) Handles UltraLabel1.Click

    End Sub

    ''' <summary>
    ''' A manual change of either date means the range no longer matches a quick date, so the list
    ''' falls back to the blank item. That selection triggers SelectionChanged, and QuickDateApply
    ''' does nothing for index 0. The Items.Count check stops this from running before the list is
    ''' filled.
    ''' </summary>
    Private Sub dtStartDate_ValueChanged(sender As Object, e As System.EventArgs) Handles dtStartDate.ValueChanged
        If Not Me._bLoading AndAlso Not Me._bSettingQuickDate AndAlso Me.cmbQuickDates.Items.Count > 0 Then
            If Me.cmbQuickDates.SelectedIndex > 0 Then Me.cmbQuickDates.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the start date picker, so editing either end clears the quick-date choice.
    ''' </summary>
    Private Sub dtEndDate_ValueChanged(sender As Object, e As System.EventArgs) Handles dtEndDate.ValueChanged
        If Not Me._bLoading AndAlso Not Me._bSettingQuickDate AndAlso Me.cmbQuickDates.Items.Count > 0 Then
            If Me.cmbQuickDates.SelectedIndex > 0 Then Me.cmbQuickDates.SelectedIndex = 0
        End If
    End Sub
End Class
