' Runs each audit report whose check box is ticked, in a fixed order, and sends every one to the
' destination the caller passed. All of them share one date range (picker dates plus typed times)
' and one bank account. The bank account combo filled by LoadBankAccounts feeds RunReports: its
' first entry carries 0, and RunReports reads the selection only when more than one real account
' is listed. A wait form stays up while the reports inside the Try run. The member field v is set
' before each report so a failure message names the step that failed. The last few reports run
' after the Try, once the wait form has closed and outside its error handling.
Imports libLockdown
Imports libLockdown.CoreFramework
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Imports System.Collections.Generic
Imports Infragistics.Win
Imports System.Windows.Forms.CheckedListBox

Partial Public Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Destination goes unchanged to every report routine. All reports share the BeginDate, EndDate
    ''' and BankAccountID locals, so any block that reassigns the dates changes them for every
    ''' report checked after it.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' BankAccountID starts as the trust fund account from global settings and is replaced only
        ' by a combo selection below.
        Dim BeginDate As Date, EndDate As Date, BankAccountID As Integer = Globals.GlobalSettings.BankAccountTrustFund.BankAccountID
        Dim TrialBalanceSortType As enumTrialBalancePeriod, NewSum As Boolean
        Dim frmWait As frmWait
        ' The picker's date text is joined with the typed time text and converted to Date
        ' implicitly. Text that cannot be read as a time throws here, before the Try block and the
        ' wait form.
        BeginDate = CDate(dtStartDate.Value).ToShortDateString + " " + tmFrom.Text.Trim
        EndDate = MaxMinuteDate(CDate(dtEndDate.Value).ToShortDateString + " " + tmTo.Text.Trim)

        ' More than two items means the "All Bank Accounts" entry plus at least two accounts. With
        ' one account LoadBankAccounts lists two items, so the trust fund default stays. Example:
        ' three accounts give four items, and picking the first item sets BankAccountID to 0.
        If cmbBankAccount.Items.Count > 2 Then
            ' SelectedIndex is -1 when nothing is chosen, and the default ID is then kept.
            If Not cmbBankAccount.SelectedIndex < 0 Then
                BankAccountID = cmbBankAccount.SelectedItem.DataValue
            End If
        End If
        frmWait = New frmWait
        Try
            frmWait.Message = "Preparing Reports"
            ' Refresh paints the wait form at once, because the report calls below run on the same
            ' thread.
            frmWait.Show()
            frmWait.Refresh()


            ' v is a member field read only by the Catch below. Each block sets its own value
            ' before calling, so a failure in the savings balance block is logged with "V14".
            v = 1

            If chkTrialBalance.Checked Then
                TrialBalanceSortType = enumTrialBalancePeriod.Normal
                ' Year To Date replaces both dates. Subtracting DayOfYear - 1 days from today
                ' lands on January 1: on March 5 of a non-leap year DayOfYear is 64, so 63 days
                ' are taken off. These dates stay in BeginDate and EndDate for every later report.
                If lblTrialBalancePeriod.Text = "Year To Date" Then
                    BeginDate = DateAndTime.Today.Subtract(New TimeSpan(DateAndTime.Today.DayOfYear - 1, 0, 0, 0))
                    EndDate = MaxDayDate(DateAndTime.Today)

                    TrialBalanceSortType = enumTrialBalancePeriod.Year_To_Date
                End If

                v = 2

                ' This receives the possibly overridden dates and the period type chosen just
                ' above.
                Call RunTrialBalanceReportPseudoClose(Destination, BeginDate, EndDate, TrialBalanceSortType)
            End If

            If chkTrialBalanceSub.Checked Then
                TrialBalanceSortType = enumTrialBalancePeriod.Normal
                ' This is the same year-to-date override, driven by its own label. If either label
                ' reads Year To Date, the typed range is gone for all reports after it.
                If lblTrialBalanceSubPeriod.Text = "Year To Date" Then
                    BeginDate = DateAndTime.Today.Subtract(New TimeSpan(DateAndTime.Today.DayOfYear - 1, 0, 0, 0))
                    EndDate = MaxDayDate(DateAndTime.Today)

                    TrialBalanceSortType = enumTrialBalancePeriod.Year_To_Date
                End If

                v = 10
                Call RunTrialBalanceSubReportPseudoClose(Destination, BeginDate, EndDate, False, TrialBalanceSortType)
            End If

            If chkTrialBalanceCP.Checked Then
                v = 11
                ' Current-period trial balances receive only the end date.
                Call RunTrialBalanceReport(Destination, EndDate)
            End If
            If chkTrialBalanceSubCP.Checked Then
                v = 12
                Call RunTrialBalanceSubReport(Destination, EndDate, False)
            End If
            If chkResBalancesSavings.Checked Then
                v = 14
                Call RunResBalanceReport(Destination, BankAccountID, EndDate, True)
            End If
            If chkResBalanceForDate.Checked Then
                v = 15
                ' The report chosen depends on whether this workstation's cash drawer is the one
                ' configured as the savings drawer.
                If Globals.GlobalSettings.CashDrawer.CashDrawerID = Globals.GlobalSettings.UserOptions.SavingsCashDrawerID Then
                    RunResBalanceReportForDate(Destination, BankAccountID, EndDate, True)
                Else
                    RunResBalanceDOCReport(Destination, BankAccountID, EndDate, True)
                End If
            End If

            If chkSimpleTrialBalance.Checked Then
                v = 16

                ' The simple trial balances use the dates as they now stand, including any
                ' year-to-date override from the blocks above.
                Call RunSimpleTrialBalanceReportPseudoClose(Destination, BeginDate, EndDate)
            End If

            If chkSimpleTrialBalanceSub.Checked Then
                v = 17

                Call RunSimpleTrialBalanceSubReportPseudoClose(Destination, BeginDate, EndDate, False)
            End If

            If chkBalanceSheet.Checked Then
                v = 18
                Call RunBalanceReport(Destination, EndDate, BankAccountID)
            End If
            If chkBalanceSheetSub.Checked Then
                v = 19
                Call RunBalanceSubReport(Destination, EndDate, BankAccountID)
            End If
            If chkChecks.Checked Then
                v = 20
                ' RunCheckReport serves several check boxes; the CheckReportType argument
                ' (AllChecks, Posting, FundChecks, VoidedChecks) decides which listing it
                ' produces.
                Call RunCheckReport(Destination, BeginDate, EndDate, CheckReportType.AllChecks, BankAccountID)
            End If

            If chkBankAnalysisDetails.Checked OrElse chkBankAnalysis.Checked Then
                ' Bank analysis needs one specific account. A BankAccountID of 0 from the All
                ' entry shows the prompt instead, and neither analysis report runs.
                If BankAccountID > 0 Then
                    If chkBankAnalysisDetails.Checked Then
                        v = 22
                        Call RunBankAnalysisDetailsReport(Destination, BeginDate, EndDate, BankAccountID)
                    End If
                    If chkBankAnalysis.Checked Then
                        v = 21
                        Call RunBankAnalysisSummaryReport(Destination, BeginDate, EndDate, BankAccountID)
                    End If
                Else
                    MessageBox.Show("Please select only one bank account for this report.")
                End If
            End If

            If chkCurrentOutstandingChecks.Checked Then
                v = 23
                Call RunCurrentOutstandingCheckReport(Destination, BeginDate, EndDate, CheckReportType.AllChecks, BankAccountID)
            End If
            If chkCurrentOutstandingChecksWithAddresses.Checked Then
                v = 44
                Call RunCurrentOutstandingCheckReportWithAddresses(Destination, BeginDate, EndDate, CheckReportType.AllChecks, BankAccountID)
            End If
            If chkOutstandingChecksandACHs.Checked Then
                v = 45
                Call RunOutstandingChecksandACHReport(Destination, BeginDate, EndDate, CheckReportType.AllChecks, BankAccountID)
            End If
            If chkOutstandingDeposits.Checked Then
                v = 24
                Call RunOutstandingDepositsReport(Destination, BeginDate, EndDate, CheckReportType.AllChecks, BankAccountID)
            End If
            If chkCheckPostings.Checked Then
                v = 25
                Call RunCheckReport(Destination, BeginDate, EndDate, CheckReportType.Posting, BankAccountID)
            End If
            If chkDeposits.Checked Then
                v = 26
                Call RunDepositReport(Destination, BeginDate, EndDate, BankAccountID)
            End If
            If chkMoneyReceipts.Checked Then
                v = 27
                ' From here the receipt and drawer reports also take CashDrawerIncludes, passed
                ' through as it stands. This one also takes the sort option's value.
                Call RunAllMoneyReceiptsReport(Destination, BeginDate, EndDate, BankAccountID, optSort.Value, CashDrawerIncludes)
            End If
            If chkReceiptByType.Checked Then
                v = 28
                ' The sort for this report comes from a label's text, not from a typed value.
                Call RunMoneyOrdersandChecksReport(Destination, BeginDate, EndDate, BankAccountID, lblSortReceiptType.Text, CashDrawerIncludes)
            End If
            If chkDailyMoneyReceipts.Checked Then
                v = 29
                Call RunAllDailyMoneyReceiptsReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkMoneyReceiptAdd.Checked Then
                v = 30
                Call RunAllMoneyReceiptsAddReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkAllMoneyReceiptsGiftCards.Checked Then
                v = 31
                Call RunAllMoneyReceiptsWithGiftCards(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkMoneyReceiptsACHDeposits.Checked Then
                v = 32
                Call RunMoneyReceiptsACHDeposits(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkWRDDTransactions.Checked Then
                v = 34
                Call RunWRDirectDepositTransactions(Destination, BeginDate, EndDate)
            End If

            If chkGiftCardTrans.Checked Then
                v = 35
                Call RunGiftCardTrans(Destination, BeginDate, EndDate, BankAccountID)
            End If

            If chkCashDrawerTrans.Checked Then
                v = 36
                Call RunCashDrawerTransactionsReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkCashDisbursements.Checked Then
                v = 37
                Call RunAllCashDisburseReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkMoneyCounts.Checked Then
                v = 38
                Call RunMoneyCountReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
            End If
            If chkInvoiceProfit.Checked Then
                v = 39
                Call RunInvoiceProfitReport(Destination, BeginDate, EndDate)
            End If
            If chkInvoiceSalesByLocation.Checked Then
                v = 40
                Call RunInvoiceSalesByLocationReport(Destination, BeginDate, EndDate)
            End If
            If chkMoneyReceiptsWithBillCounts.Checked Then
                v = 41
                Call RunAllMoneyReceiptsReportWithIndDenominations(Destination, BeginDate, EndDate, BankAccountID, optSort.Value, CashDrawerIncludes)
            End If
            If chkInventoryEndValue.Checked Then
                v = 42
                ' GetSelectedLocations runs again for each test and for the call, so the checked
                ' locations are read fresh each time. An empty selection shows the message and
                ' skips only this report.
                If GetSelectedLocations(listInventoryLocations.CheckedItems).Count = 0 Then
                    MessageBox.Show("You have selected an inventory report, but did not select any inventory locations.", "Lockdown")
                Else
                    Call RunInventoryValueReport(Destination, EndDate, True, InventoryListType.OnHand, InventorySortOrder.Product, False, GetSelectedLocations(listInventoryLocations.CheckedItems))
                End If
            End If
            If chkInventoryValueAvgCost.Checked Then
                v = 43
                If GetSelectedLocations(listInventoryLocations.CheckedItems).Count = 0 Then
                    MessageBox.Show("You have selected an inventory report, but did not select any inventory locations.", "Lockdown")
                Else
                    ' This needs exactly one location, and two or more show a message. It calls
                    ' the same routine as the last-cost block below; the only difference is the
                    ' fifth argument, True here and False there.
                    If GetSelectedLocations(listInventoryLocations.CheckedItems).Count = 1 Then
                        Call RunInventoryValueLastCostReport(Destination, InventoryListType.OnHand, InventorySortOrder.Product, EndDate, True, True, GetSelectedLocations(listInventoryLocations.CheckedItems))
                    Else
                        MessageBox.Show("The Inventory End Value with Average Cost can only be run for a single inventory.", "Lockdown")
                    End If
                End If
            End If
            If chkInventoryValueLastCost.Checked Then
                v = 431
                If GetSelectedLocations(listInventoryLocations.CheckedItems).Count = 0 Then
                    MessageBox.Show("You have selected an inventory report, but did not select any inventory locations.", "Lockdown")
                Else
                    RunInventoryValueLastCostReport(Destination, InventoryListType.OnHand, InventorySortOrder.Product, EndDate, False, True, GetSelectedLocations(listInventoryLocations.CheckedItems))
                End If
            End If
            If chkFundSummary.Checked Then
                v = 45
                Call RunFundSummaryReport(Destination, BeginDate, EndDate, BankAccountID)
            End If
            If chkResidentSummary.Checked Then
                v = 453
                Call RunResidentSummaryReport(Destination, BeginDate, EndDate, BankAccountID)
            End If
            If chkCashProof.Checked Then
                v = 46
                Call RunCashProofReport(Destination, BeginDate, EndDate)
            End If
            If chkDebtWriteoff.Checked Then
                v = 47
                Call RunDebtWriteoffReport(Destination, Nothing, BeginDate, EndDate)
            End If
            If chkPhoneUsage.Checked Then
                v = 48
                Call RunPhoneUsageByHourReport(Destination, BeginDate, EndDate)
            End If
            If chkFundChecks.Checked Then
                v = 49
                Call RunCheckReport(Destination, BeginDate, EndDate, CheckReportType.FundChecks, BankAccountID)
            End If
            If chkCheckRegister.Checked Then
                v = 50
                Call RunCheckRegisterReport(Destination, BeginDate, EndDate, BankAccountID)
            End If
            If chkProfitLoss.Checked Then
                v = 51
                Call RunProfitLossReport(Destination, BeginDate, EndDate)
            End If
            If chkGeneralLedger.Checked Then
                v = 52
                ' Only an explicit Yes runs the report; No and Cancel both skip it.
                If MsgBox("This report will take a long time to run.  Are you sure you wish to run it?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                    ' Account 0 is passed for the full ledger, while the sub-account version below
                    ' passes the typed number.
                    Call RunGeneralLedgerReport(Destination, BeginDate, EndDate, 0)
                End If
            End If
            If chkGeneralLedgerSubAcct.Checked Then
                v = 53
                ' NewSum works as a pass flag, and either validation below clears it so the report
                ' is skipped.
                NewSum = True
                If Not IsNumeric(nmLedgerAccount.Value) Then
                    MsgBox("Enter an account number first.")
                    NewSum = False
                End If
                If NewSum Then
                    Dim act As New AccountList
                    act.DBFind(True, AccountList.DBFindEnum.AllByNumber, nmLedgerAccount.Value)
                    ' This rejects the entry when no account with that number was found, or when
                    ' the number is 9000 or 9001 even if found. Example: 9000 with a matching
                    ' account gives Not (True AndAlso False) = True, so the message shows.
                    If Not (act.Count <> 0 AndAlso nmLedgerAccount.Value <> 9000) OrElse nmLedgerAccount.Value = 9001 Then
                        MsgBox("You must enter a valid account number.")
                        NewSum = False
                    End If
                End If
                If NewSum Then
                    If MsgBox("This report will take a long time to run.  Are you sure you wish to run it?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                        Call RunGeneralLedgerReport(Destination, BeginDate, EndDate, nmLedgerAccount.Value)
                    End If
                End If
            End If
            If chkResBalanceDetails.Checked Then
                v = 54
                ' A reversed range shows the warning and leaves the whole method. Exit Sub inside
                ' Try still runs Finally, and the reports placed after the Try block are skipped
                ' too.
                If EndDate < BeginDate Then
                    MsgBox("Please select a valid start and end date.", MsgBoxStyle.Exclamation, "Invalid Dates")
                    frmWait.Close()
                    Exit Sub
                End If

                Dim openBalChk As Object, countAcc As Object
                ' openBalChk goes to RunBalanceReports as True. countAcc receives its return
                ' value, which the preview message below shows as the report count.
                openBalChk = True
                countAcc = 0

                If Globals.GlobalSettings.UserOptions.ResidentBalByLocation Then
                    Dim frm As New frmBalanceLocation
                    ' The dialog is modal. Its four DormLocation values are read after it closes
                    ' and passed on; no dialog result is checked.
                    frm.ShowDialog()
                    ' Spaces in the label text become underscores before Enum.Parse, so a label "A
                    ' B" must match a member A_B. Text that matches no member throws, and the
                    ' Catch below handles it.
                    countAcc = RunBalanceReports(Destination, BeginDate, EndDate, BankAccountID, [Enum].Parse(GetType(enumSortType), lblHousingSort.Text.Replace(" ", "_")), frm.DormLocation1, frm.DormLocation2, frm.DormLocation3, frm.DormLocation4, openBalChk)
                Else
                    countAcc = RunBalanceReports(Destination, BeginDate, EndDate, BankAccountID, [Enum].Parse(GetType(enumSortType), lblHousingSort.Text.Replace(" ", "_")), openBalChk)
                End If
                ' A preview shows only the first report, so the message tells the user how many
                ' Print will produce, for example "1 of 12 Reports".
                If Destination = ViewPrintEnum.View Then
                    frmWait.Close()
                    Dim n = MessageBox.Show($"This preview is 1 of {countAcc} Reports. Click ""Print"" on the previous screen to print all {countAcc} Reports.", "Report Preview", MessageBoxButtons.OK)
                End If
            End If

            If chkMainResidentBalanceDetails.Checked Then
                v = 88
                If EndDate < BeginDate Then
                    MsgBox("Please select a valid start and end date.", MsgBoxStyle.Exclamation, "Invalid Dates")
                    frmWait.Close()
                    Exit Sub
                End If
                ' This has the same optional location dialog as above, with the sort taken from
                ' this report's own label.
                If Globals.GlobalSettings.UserOptions.ResidentBalByLocation Then
                    Dim frm As New frmBalanceLocation
                    frm.ShowDialog()
                    RunMainResidentBalanceDetailsReports(Destination, BeginDate, EndDate, BankAccountID, [Enum].Parse(GetType(enumSortType), lblHousingSortMainResidentBalanceDetails.Text.Replace(" ", "_")), frm.DormLocation1, frm.DormLocation2, frm.DormLocation3, frm.DormLocation4)
                Else
                    Call RunMainResidentBalanceDetailsReports(Destination, BeginDate, EndDate, BankAccountID, [Enum].Parse(GetType(enumSortType), lblHousingSortMainResidentBalanceDetails.Text.Replace(" ", "_")))
                End If
            End If

            If chkResBalanceDetailswithSavings.Checked Then
                v = 87
                If EndDate < BeginDate Then
                    MsgBox("Please select a valid start and end date.", MsgBoxStyle.Exclamation, "Invalid Dates")
                    frmWait.Close()
                    Exit Sub
                End If
                ' This variant passes the sort label text as it stands instead of parsing it into
                ' an enum.
                Call RunResidentBalanceDetailsWithSavingsReports(Destination, BeginDate, EndDate, BankAccountID, lblBalanceDetailsSort.Text)
            End If
            If chkChecksVoided.Checked Then
                v = 55
                Call RunCheckReport(Destination, BeginDate, EndDate, CheckReportType.VoidedChecks, BankAccountID)
            End If
            If chkUnclearedCheckVoids.Checked Then
                v = 56
                Call RunUnclearedCheckVoidReport(Destination, BeginDate, EndDate, BankAccountID)
            End If
            If chkAllReceipts.Checked Then
                v = 58
                If MsgBox("Running this report may take a significant length of time.  Are you sure you want to view this report?", MsgBoxStyle.YesNoCancel, "Report Confirmation") = MsgBoxResult.Yes Then
                    ' With the missing-ID option off, the plain report runs over the chosen range.
                    ' With it on, the range is first clamped.
                    If Not Globals.GlobalSettings.UserOptions.IncludeMissingIDsInAllReceiptsReport Then
                        Call AllReceiptsByNumberReport(Destination, BeginDate, EndDate)
                    Else
                        Dim messageDateChange As String
                        ' The end is pulled back to MaxDayDate of two days before today. Example:
                        ' on the 10th with an end date of the 10th, the end becomes the 8th. A
                        ' start date of the 9th now falls after that, so the start moves to one
                        ' day before the new end, and the message names both dates.
                        If EndDate > MaxDayDate(Date.Today.AddDays(-2)) Then
                            messageDateChange = "end date for this report has been"
                            EndDate = MaxDayDate(Date.Today.AddDays(-2))
                            If BeginDate > EndDate Then
                                BeginDate = EndDate.AddDays(-1)
                                messageDateChange = "start and end dates for this report have been"
                            End If
                            MsgBox($"To prevent issues with transactions still in progress, the {messageDateChange} adjusted.", MsgBoxStyle.OkOnly, "Date Change Confirmation")
                        End If
                        Call AllReceiptswFailuresByNumberReport(Destination, BeginDate, EndDate)
                    End If
                End If
            End If
            If chkInterfaceTransactions.Checked Then
                v = 60
                Call RunInterfaceTransactionsReport(Destination, BeginDate, EndDate, BankAccountID)
            End If
            If chkResidentDetailedBalances.Checked Then
                v = 61
                ' The data is fetched with the end date only, then passed to the report with both
                ' dates and the booking selection held in a member field.
                Dim resDetailedBalData As List(Of ResidentDetailedBalancesData) = getResidentDetailedBalancesReportData(BankAccountID, EndDate, _ResidentDetailedBalancesBookingIDSelected)
                Call RunResidentDetailedBalances(Destination, BeginDate, EndDate, _ResidentDetailedBalancesBookingIDSelected, resDetailedBalData)
            End If
            If chkATMFeeReport.Checked Then
                v = 62 'atm fee report
                ' Every cash drawer is loaded, and each distinct non-zero BankingFeeFundID is
                ' queried once over the range. Two drawers sharing fee fund 5 give one query,
                ' because the first adds 5 to _feeFundIDs and the second is skipped.
                Dim _c As New libLockdown.CashDrawerList
                _c.DBFind(CashDrawerList.DBFindEnum.All, 0)
                Dim _t As New libLockdown.TransactionList
                Dim _feeFundIDs As New ArrayList
                For _fe As Integer = 0 To _c.Count - 1
                    If _c(_fe).BankingFeeFundID = 0 OrElse _feeFundIDs.Contains(_c(_fe).BankingFeeFundID) Then
                        Continue For
                    End If
                    _t.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _c(_fe).BankingFeeFundID, 0, BeginDate, EndDate)
                    ' Sorting is newest first, so the disbursement reports come out in descending
                    ' posting date.
                    _t.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
                    _feeFundIDs.Add(_c(_fe).BankingFeeFundID)
                    If _t.Count >= 1 Then
                        For Each t As Transaction In _t
                            ' One disbursement report runs per transaction, with the fund looked
                            ' up in the site fund list by the drawer's fee fund ID.
                            RunATMDisbursementReport(Destination, Globals.GlobalSettings.SiteFunds.Find(_c(_fe).BankingFeeFundID), t.TransactionID)
                        Next
                    ElseIf _t.Count = 0 Then
                        ' This message is shown once per fee fund with no transactions, so several
                        ' empty funds give several messages.
                        MsgBox("There are no Fee Disbursements to show in this time period.", MsgBoxStyle.Information, "No ATM Fee Disbursements")
                    End If
                Next
            End If

            If chkResidentReceiptTotals.Checked Then
                v = 63
                If EndDate < BeginDate Then
                    MsgBox("Please select a valid start and end date.", MsgBoxStyle.Exclamation, "Invalid Dates")
                    frmWait.Close()
                    Exit Sub
                End If

                Dim _rreValue As Integer

                ' The total must be numeric. It is stored in an Integer and passed with the
                ' include-funds choice parsed from its label the same way as the sort labels.
                If IsNumeric(nmTotalResidentReceipts.Value) Then
                    _rreValue = nmTotalResidentReceipts.Value
                Else
                    MsgBox("Please enter a valid amount for the total resident receipts.", MsgBoxStyle.Exclamation, "Invalid amount")
                    frmWait.Close()
                    Exit Sub
                End If

                Call RunResidentReceiptTotalsReport(Destination, BeginDate, EndDate, [Enum].Parse(GetType(enumIncludeFunds), lblIncludeFacilityResidentReceiptTotals.Text.Replace(" ", "_")), _rreValue)
            End If

            If chkTransactionVoids.Checked Then
                v = 64
                ' The selected transaction type's DataValue is the filter passed to the void
                ' reports.
                Call RunTransactionVoidsReports(Destination, BeginDate, EndDate, cmbTransactionTypes.SelectedItem.DataValue)
            End If

            If chkCheckListing.Checked Then
                v = 79
                ' This follows the detailed-balances pattern: the list is built first, then passed
                ' with the member-field booking selection. The final False goes through unchanged.
                Dim checkListingData As List(Of CheckListingData) = getCheckListingReportData(BankAccountID, BeginDate, EndDate, _CheckListingBookingIDSelected, False)
                Call RunCheckListing(Destination, BeginDate, EndDate, _CheckListingBookingIDSelected, checkListingData)
            End If

            If chkVoidedCheckListing.Checked Then
                v = 80
                Dim voidedCheckListingData As List(Of VoidCheckListingData) = getVoidCheckListingReportData(BankAccountID, BeginDate, EndDate, _VoidedCheckListingBookingIDSelected, False)
                Call RunVoidedCheckListing(Destination, BeginDate, EndDate, _VoidedCheckListingBookingIDSelected, voidedCheckListingData)
            End If

        Catch ex As Exception
            ' Any exception from the reports above ends the run here. The message carries v,
            ' Return skips the reports after the Try block, and Finally still closes the wait
            ' form.
            HandleException(ex, "Audit Printing Error:  V" + CStr(v) + "  --  " + ex.Message)
            Return
        Finally
            If frmWait IsNot Nothing Then frmWait.Close()
        End Try

        ' These reports run after the wait form has closed and outside the Try, so their
        ' exceptions are not handled by this method.
        If chkUnprintedGiftCards.Checked Then
            If MsgBox("Running this report may take a significant length of time.  Are you sure you want to view this report?", MsgBoxStyle.YesNoCancel, "Report Confirmation") = MsgBoxResult.Yes Then
                Call RunAllGiftCardReceipts(Destination)
            End If
        End If

        If chkExpenseReport.Checked Then
            Call RunExpenseReport(Destination, BeginDate, EndDate, BankAccountID)
        End If
        If chkReprintDebtLetters.Checked Then
            ' This takes no dates or destination, only the member field _DebtLetterMode.
            Call ReprintPaymentPlanDebtLetter(_DebtLetterMode)
        End If
        If chkCashDrawerTotals.Checked Then
            v = 81
            Call RunCashDrawerTotalsReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawerIncludes)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the bank account combo: an "All Bank Accounts" entry with value 0 comes first, then
    ''' one entry per account sorted by name. The account tied to this workstation's cash drawer is
    ''' preselected.
    ''' </summary>
    Private Sub LoadBankAccounts()

        Const _AllBankAccounts As String = "All Bank Accounts"

        Dim _bankAccounts As New BankAccountList
        Dim _item As Infragistics.Win.ValueListItem
        _bankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")
        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True

        _item = New Infragistics.Win.ValueListItem
        _item.DisplayText = _AllBankAccounts
        _item.DataValue = 0
        cmbBankAccount.Items.Add(_item)

        ' index starts at 0 and is incremented before each add, so it equals the new item's combo
        ' position, because the All entry holds position 0. Example: with accounts sorted Alpha,
        ' Beta at positions 1 and 2, a drawer using Beta selects index 2.
        Dim index As Long, _ba As BankAccount
        _bankAccounts.ActivateFilter("", "BankAccountName ASC", Data.DataViewRowState.CurrentRows)
        For Each _ba In _bankAccounts
            index += 1
            _item = New Infragistics.Win.ValueListItem
            _item.DisplayText = _ba.AccountName
            _item.DataValue = _ba.BankAccountID
            cmbBankAccount.Items.Add(_item)
            If _ba.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then
                cmbBankAccount.SelectedIndex = index
            End If
        Next
        ' With one account the All entry is selected and the combo hidden. RunReports'
        ' more-than-two-items test then keeps the trust fund default. With no accounts only the
        ' All entry remains, visible and unselected.
        If _bankAccounts.Count = 1 Then
            cmbBankAccount.SelectedIndex = 0
            cmbBankAccount.Visible = False
        End If
        Return
    End Sub
End Class
