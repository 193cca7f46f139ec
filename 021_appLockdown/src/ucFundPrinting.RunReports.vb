' Turns the state of this control's check boxes, date and time pickers and toggle labels into a
' batch of report runs. RunReports first fills the shared fields: bank accounts default to the
' cash drawer's account, and the start, end and until dates are parsed from the pickers with
' fallbacks. It then calls each checked option's Run method in a fixed order, using those fields.
' FundSelectionCheck guards the reports that need a fund and shows its warning only once per run,
' because RunReports clears _SelectFundWarningShown at the end. The other handlers flip the labels
' that RunReports reads, choose bank accounts, move the time pickers and give the multi-fund
' button a pressed look.
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Validation
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports libLockdown

Partial Public Class ucFundPrinting
    Inherits UserControl

    ''' <summary>
    ''' Destination is passed unchanged to every report, so one pass either views or prints all
    ''' checked reports. Each check box is tested on its own, so any number of reports can run in
    ''' one pass.
    ''' </summary>
    Private Sub RunReports(Destination As modPrinting.ViewPrintEnum)
        Dim tempStartDate As Date
        Dim tempEndDate As Date

        ' Bank accounts are loaded lazily from the cash drawer's account, so reports get a list
        ' even when the user never opened the bank account picker.
        If _BankAccounts Is Nothing Then
            _BankAccounts = New BankAccountList
            _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID)
        End If

        ' The date and time texts are joined before parsing. If the result is not a valid date,
        ' the start falls back to 1/1/1990 so the range reaches back over all earlier records.
        If IsDate(dtStartDate.Text & " " & tmStartTime.Text) Then
            _StartDate = dtStartDate.Text & " " & tmStartTime.Text
        Else
            _StartDate = "1/1/1990"
        End If

        If IsDate(dtEndDate.Text & " " & tmEndTime.Text) Then
            tempEndDate = dtEndDate.Text & " " & tmEndTime.Text
            ' An end time of 23:59 goes to MaxDayDate and any other time goes to MaxMinuteDate.
            ' The "11:59 PM" default set by picTime_Click takes the first branch, while "3:15 PM"
            ' takes the second.
            If (tempEndDate.TimeOfDay.Hours = 23) And (tempEndDate.TimeOfDay.Minutes = 59) Then
                _EndDate = MaxDayDate(tempEndDate)
            Else
                _EndDate = MaxMinuteDate(tempEndDate)
            End If
        Else
            ' With no valid end text, the range ends at the current moment.
            _EndDate = Now
        End If

        ' tempEndDate is reused here only as scratch for the reports-until date.
        If IsDate(dtReportsUntil.Text) Then
            tempEndDate = dtReportsUntil.Text
            _UntilDate = MaxDayDate(tempEndDate)
        Else
            _UntilDate = DateNow()
        End If

        ' FundSelectionCheck is called again for every fund-dependent report. With no fund chosen,
        ' each call returns False, but the message box appears only on the first call.
        If chkFundTransactions.Checked = True Then
            If FundSelectionCheck() Then
                RunBalanceReport(Destination)
            End If
        End If
        If chkFundTransactionDetails.Checked = True Then
            If FundSelectionCheck() Then
                RunBalanceDetailReport(Destination)
            End If
        End If
        If chkCheckPostings.Checked = True Then
            If FundSelectionCheck() Then
                RunCheckPostingReport(Destination)
            End If
        End If
        If chkChecksWritten.Checked = True Then
            If FundSelectionCheck() Then
                RunCheckReport(Destination)
            End If
        End If
        If chkProductSales.Checked = True Then
            If FundSelectionCheck() Then
                RunProductSalesReport(Destination)
            End If
        End If
        If chkUnpaidBilling.Checked = True Then
            If FundSelectionCheck() Then
                RunUnpaidBillingReport(Destination)
            End If
        End If
        If chkMoneyReceipts.Checked = True Then
            If FundSelectionCheck() Then
                ' The three money receipt variants share the same fund, dates and accounts and
                ' differ only in the boolean flags passed.
                RunMoneyReceiptReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts, False, False)
            End If
        End If
        If chkMoneyReceiptsGC.Checked = True Then
            If FundSelectionCheck() Then
                RunMoneyReceiptReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts, True, False, True)
            End If
        End If
        If chkDOCMoneyReceipts.Checked = True Then
            If FundSelectionCheck() Then
                RunMoneyReceiptReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts, True, True)
            End If
        End If
        ' The fund summary runs without a fund check, so it still runs when no fund is selected.
        If chkFundSummary.Checked = True Then
            RunFundSummaryReport(Destination)
        End If
        If chkResidentBilling.Checked = True Then
            If FundSelectionCheck() Then
                ' CommentColumnReportsToggled decides between the comment-column variant and the
                ' plain report; the same switch is used for collections and credits below.
                If CommentColumnReportsToggled Then
                    RunBillingReportWithComments(Destination)
                Else
                    RunBillingReport(Destination)
                End If
            End If
        End If
        If chkAllBilling.Checked = True Then
            If FundSelectionCheck() Then
                RunAllBillingReport(Destination)
            End If
        End If
        If chkResidentCollections.Checked = True Then
            If FundSelectionCheck() Then
                If CommentColumnReportsToggled Then
                    ' The daily-subtotals flag comes from an exact match on the label text, so any
                    ' other text, such as a changed caption, means no subtotals.
                    RunCollectionsReportWithComments(Destination, (lblCollectionsDetail.Text = "Daily Subtotals"), True)
                Else
                    RunCollectionsReport(Destination, "Resident Collections", (lblCollectionsDetail.Text = "Daily Subtotals"))
                End If
            End If
        End If
        If chkAllCollections.Checked = True Then
            If FundSelectionCheck() Then
                RunAllCollectionsReport(Destination, (lblCollectionsDetail.Text = "Daily Subtotals"))
            End If
        End If
        If chkNetCollections.Checked = True Then
            If FundSelectionCheck() Then
                RunNetCollectionsReport(Destination, (lblCollectionsDetail.Text = "Daily Subtotals"))
            End If
        End If
        If chkResidentCollectionSummary.Checked = True Then
            If FundSelectionCheck() Then
                RunCollectionsSummaryReport(Destination)
            End If
        End If
        If chkResidentCollectionSummaryBills.Checked = True Then
            If FundSelectionCheck() Then
                RunCollectionsSummaryBillsReport(Destination)
            End If
        End If
        If chkResidentCredits.Checked = True Then
            If FundSelectionCheck() Then
                If CommentColumnReportsToggled Then
                    RunResidentCreditReportWithComments(Destination)
                Else
                    RunResidentCreditReport(Destination)
                End If
            End If
        End If
        If chkAllCredits.Checked = True Then
            If FundSelectionCheck() Then
                RunAllCreditReport(Destination)
            End If
        End If
        ' The sort mode is read once from the label text that lblNameSort_Click flips. The three
        ' resident debt reports and the debt balance report share it.
        Dim NameSort As Boolean = False
        If lblNameSort.Text = "Name Sort" Then
            NameSort = True
        End If
        If chkAllResidentDebt.Checked = True Then
            If FundSelectionCheck() Then
                RunResidentDebtReport(Destination, ResidentListType.AllResidents, NameSort)
            End If
        End If
        If chkResidentDebtBalance.Checked = True Then
            If FundSelectionCheck() Then
                RunResidentDebtBalanceReport(Destination, ResidentListType.CurrentResidents, NameSort)
            End If
        End If
        If chkCurrentResidentDebt.Checked = True Then
            If FundSelectionCheck() Then
                RunResidentDebtReport(Destination, ResidentListType.CurrentResidents, NameSort)
            End If
        End If
        If chkFormerResidentDebt.Checked = True Then
            If FundSelectionCheck() Then
                RunResidentDebtReport(Destination, ResidentListType.FormerResidents, NameSort)
            End If
        End If
        If chkDebtCollection.Checked = True Then
            If FundSelectionCheck() Then
                RunCollectionsByFundReport(Destination)
            End If
        End If
        If chkResDebtBilling.Checked = True Then
            If FundSelectionCheck() Then
                RunResidentDebitBilling(Destination)
            End If
        End If
        If chkProfitSweptOut.Checked = True Then
            If FundSelectionCheck() Then
                RunSweptProfitReport(Destination)
            End If
        End If
        If chkProfitSweptIn.Checked = True Then
            If FundSelectionCheck() Then
                RunFundSweepReport(Destination)
            End If
        End If
        If chkCashDisbursements.Checked = True Then
            If FundSelectionCheck() Then
                RunCashDisburseReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts)
            End If
        End If
        If chkAccountInvoices.Checked = True Then
            If FundSelectionCheck() Then
                ' An unrecognised label text falls back to All, the same as the "All" case.
                Dim lInvoiceRunMode As InvoiceRunModeEnum = Nothing
                Select Case lblInvoiceDetail.Text
                    Case "All"
                        lInvoiceRunMode = InvoiceRunModeEnum.All
                    Case "Local"
                        lInvoiceRunMode = InvoiceRunModeEnum.Local
                    Case "Online"
                        lInvoiceRunMode = InvoiceRunModeEnum.Online
                    Case Else
                        lInvoiceRunMode = InvoiceRunModeEnum.All
                End Select

                RunInvoiceReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts, lInvoiceRunMode)
            End If
        End If
        If chkBillingReceipts.Checked = True Then
            If FundSelectionCheck() Then
                RunBillingReceiptsReport(Destination)
            End If
        End If
        If chkDebtWriteoff.Checked = True Then
            If FundSelectionCheck() Then
                RunDebtWriteoffReport(Destination, _Fund, _StartDate, _EndDate)
            End If
        End If
        If chkProductSalesTax.Checked = True Then
            If FundSelectionCheck() Then
                RunJailCommissionsReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts)
            End If
        End If
        If chkItemSales.Checked = True Then
            If FundSelectionCheck() Then
                ' A non-numeric order code ends the whole sub, so no report after this point in
                ' the list runs in this pass.
                If Not IsNumeric(nmCode.Value) Then
                    MsgBox("Enter an order code first.")
                    Exit Sub
                Else
                    RunItemSalesReport(Destination, _Fund, nmCode.Value, _StartDate, _EndDate, _BankAccounts)
                End If
            End If
        End If
        ' Account detail uses no fund check; it runs from the dates and bank accounts alone.
        If chkAccountDetail.Checked = True Then
            RunAccountDetailReport(Destination, _StartDate, _EndDate, _BankAccounts)
        End If
        If chkResidentForfeitures.Checked = True Then
            ' The forfeiture report is built inline. Its fund is looked up by the entity ID held
            ' in user options, and the transactions are filtered by date range, bank accounts and
            ' the selected tag, then sorted newest first.
            Dim trans As New TransactionList
            Dim forfeitureEntity As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.ForfeitureEntityID(""))
            trans.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, forfeitureEntity.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
            trans.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
            Dim rpt As New rptAccountForfeitures
            rpt.Transactions = trans
            rpt.Title = "Resident Forfeitures"
            rpt.Entity = forfeitureEntity
            rpt.IsResidentOnlyReport = True
            ' The subtitle repeats the date range and adds the bank account line so the printout
            ' shows its filters.
            rpt.SubTitle = "From " & _StartDate.ToShortDateString & " to " & _EndDate.ToShortDateString & vbCrLf & BankAccountSubtitle()

            ' When the user option is enabled, an export is built from the same transactions as
            ' the on-screen report.
            If (Globals.GlobalSettings.UserOptions.EnableSelvinixAccountForfeitureExport("")) Then
                Dim contacts As New ContactList
                Dim faciliites As New FinancialEntityList
                Dim report As New AccountForfeitureExport
                report.ForfeitureFund = forfeitureEntity

                ' The wait form is closed in the Finally block, so it goes away even if a lookup
                ' or the export throws.
                Dim waitForm As New frmWait
                waitForm.Message = "Preparing Report..."
                waitForm.Show()
                waitForm.Refresh()

                Try
                    ' The facility list and the contact list are reloaded on every pass, and row 0
                    ' is taken as the facility for this transaction.
                    For Each tran In trans
                        ' find the facility this forfeiture was applied to
                        If tran.PrimaryEntityID = forfeitureEntity.EntityID Then
                            ' tran is a xfer transaction
                            faciliites.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, tran.SecEntityID)
                        Else
                            ' tran is a collection... if we ever allow deletion of collections after transfers the
                            ' logic will need to be changed to handle the transaction to a fund representing re-deposit
                            faciliites.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, tran.PrimaryEntityID)
                        End If

                        ' Only the primary contact is looked up. If there is none, Nothing is
                        ' passed and the report line is still added.
                        contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, faciliites(0).EntityID, Contact.ContactType.Primary)
                        If contacts.Count > 0 Then
                            report.AddReportLine(faciliites(0), _EndDate, contacts(0), tran)
                        Else
                            report.AddReportLine(faciliites(0), _EndDate, Nothing, tran)
                        End If
                    Next
                    ' The export runs once, after every transaction has added its line.
                    report.ExportReport()
                Finally
                    waitForm.Close()
                End Try
            End If

            ' The forfeiture report is shown whether or not the export ran.
            ShowReport(Destination, rpt, "", 1)
        End If
        If chkAccountForfeituresNotDisbursed.Checked = True Then
            RunAccountForfeituresNotDisbursedReport(Destination, _StartDate, _EndDate)
        End If
        If chkTRIPDebtSummary.Checked = True Then
            RunTRIPSummaryReport(Destination, _StartDate, _EndDate)
        End If
        If chkResDebtLetters.Checked = True Then
            If FundSelectionCheck() Then
                ' Only a Yes answer runs the letters; No skips them and the pass goes on to the
                ' next report.
                Dim lResult = MsgBox("This report could possibly take a long time to run, are you sure you wish to view it?", MsgBoxStyle.YesNo)
                If lResult = MsgBoxResult.Yes Then
                    RunResidentDebtLetters(Destination)
                End If
            End If
        End If
        If chkReceiptsResidentCollections.Checked = True Then
            If FundSelectionCheck() Then
                ' This variant reuses the collections report with its own title, no daily
                ' subtotals and two more flags set.
                RunCollectionsReport(Destination, "Receipts and Resident Collections", False, True, True)
            End If
        End If
        If chkACHCollections.Checked = True Then
            If FundSelectionCheck() Then
                RunAchCollectionsReport(Destination, _Fund, _StartDate, _EndDate, _BankAccounts)
            End If
        End If
        If chkDebitTimeSummary.Checked = True Then
            RunDebitTimePhoneReport(Destination)
        End If
        If chkAllFundsSummary.Checked = True Then
            Try
                ' The screen is closed before it is shown again, so it opens fresh with current
                ' data. Any exception is swallowed, including the cast failing when the parent
                ' form is not Form1.
                CType(ParentForm, Form1).DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.AllFundsSummary, False)
                CType(ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.AllFundsSummary, True)
            Catch ex As Exception

            End Try

        End If
        If chkAllRepeatBillsSummary.Checked = True Then
            Try
                CType(ParentForm, Form1).DisplayStack.CloseScreen(DisplayStack.DisplayScreenEnum.AllRepeatBillsSummary, False)
                CType(ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.AllRepeatBillsSummary, True)
            Catch ex As Exception

            End Try

        End If
        If chkDebtPayments.Checked = True Then
            ' The toggle's text decides the filter: only the exact text "Active" limits the report
            ' to active users.
            Dim activeUserToggleSetting = tglDebtPaymentActiveUsers.Text
            Dim activeUsersOnly As Boolean = False

            If activeUserToggleSetting = "Active" Then
                activeUsersOnly = True
            End If

            Try
                ' This report ignores the time pickers and _StartDate/_EndDate. It reparses the
                ' raw date texts strictly as MM/dd/yyyy with the invariant culture, fixed at
                ' 00:01:00 on the start day and 23:59:00 on the end day. Any other text format
                ' raises FormatException.
                Dim startDateTime As DateTime = Date.ParseExact(dtStartDate.Text & " 00:01:00", "MM/dd/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.None)
                Dim endDateTime As DateTime = Date.ParseExact(dtEndDate.Text & " 23:59:00", "MM/dd/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.None)
                ' A reversed range throws IndexOutOfRangeException only as a signal; the handler
                ' below turns it into a message.
                If Date.Compare(startDateTime, endDateTime) > 0 Then
                    Throw New IndexOutOfRangeException()
                End If
                RunDebtPaymentsReport(Destination, startDateTime, endDateTime, activeUsersOnly)
            Catch e As FormatException
                MsgBox("Date is in incorrect format.", vbInformation, "Debt Payment Report")
            Catch e As IndexOutOfRangeException
                MsgBox("Start date must be before end date.", vbInformation, "Debt Payment Report")
            End Try

        End If
        ' Resetting the flag lets the next run show the missing-fund warning again.
        _SelectFundWarningShown = False
    End Sub
    ''' <summary>
    ''' Flips the label between its two texts; RunReports reads the text to choose name or ID
    ''' sorting.
    ''' </summary>
    Private Sub lblNameSort_Click(sender As Object, e As System.EventArgs) Handles lblNameSort.Click
        If lblNameSort.Text = "ID Sort" Then
            lblNameSort.Text = "Name Sort"
        Else
            lblNameSort.Text = "ID Sort"
        End If
    End Sub
    ''' <summary>
    ''' The dialog gets the current bank account selection. The Enabled check is late-bound on
    ''' sender, so it works only for controls that expose Enabled.
    ''' </summary>
    Private Sub cmdMultiReport_Click(sender As Object, e As System.EventArgs) Handles cmdMultiReport.Click
        If sender.enabled Then
            Using myForm As New frmMultiFundReport
                myForm.BankAccounts = _BankAccounts
                myForm.ShowDialog()
            End Using
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The four mouse handlers move the button in offsets that cancel out. Enter moves it (+1, -2),
    ''' down (-1, +2), up (+1, -2) and leave (-1, +2), so a full hover, click and leave cycle
    ''' returns it to where it started.
    ''' </summary>
    Private Sub cmdr_MouseEnter(sender As Object, e As System.EventArgs) Handles cmdMultiReport.MouseEnter
        If sender.Enabled = True Then
            sender.Location = New System.Drawing.Point(sender.Location.X + 1, sender.Location.Y - 2)
            sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        End If
    End Sub
    ''' <summary>
    ''' Moving the button back by the hover offset and insetting the border makes it look pressed.
    ''' </summary>
    Private Sub cmd_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmdMultiReport.MouseDown
        If sender.Enabled = True Then
            sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
            sender.Location = New System.Drawing.Point(sender.Location.X - 1, sender.Location.Y + 2)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, this one does not check Enabled, so it shifts the button even
    ''' when it is disabled.
    ''' </summary>
    Private Sub cmd_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmdMultiReport.MouseUp
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        sender.Location = New System.Drawing.Point(sender.Location.X + 1, sender.Location.Y - 2)
    End Sub
    Private Sub cmd_MouseLeave(sender As Object, e As System.EventArgs) Handles cmdMultiReport.MouseLeave
        If sender.Enabled = True Then
            sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
            sender.Location = New System.Drawing.Point(sender.Location.X - 1, sender.Location.Y + 2)
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the dialog keeps the previous accounts. An OK with no selection falls back to the
    ''' cash drawer's account, so _BankAccounts is never left empty after OK.
    ''' </summary>
    Private Sub lblSelectBankAccounts_Click(sender As Object, e As System.EventArgs) Handles lblBankAccounts.Click
        Dim lResult As DialogResult

        lResult = _BankAccountSelect.ShowDialog(Me)

        If lResult = Windows.Forms.DialogResult.OK Then
            _BankAccounts = _BankAccountSelect.SelectedBankAccounts

            If _BankAccounts Is Nothing OrElse _BankAccounts.Count < 1 Then
                _BankAccounts = New BankAccountList
                _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both branches reset the times to 12:00 AM and 11:59 PM. Hiding the pickers therefore brings
    ''' back a full-day range, and the 11:59 PM end takes the MaxDayDate branch in RunReports.
    ''' </summary>
    Private Sub picTime_Click(sender As Object, e As System.EventArgs) Handles picTime.Click
        If _ShowTime = False Then
            _ShowTime = True
            lblPeriodReports.Visible = False
            dtStartDate.Left = 42
            tmStartTime.Left = 152
            lblTo.Left = 234
            dtEndDate.Left = 266
            tmEndTime.Left = 376
            tmStartTime.Text = "12:00 AM"
            tmEndTime.Text = "11:59 PM"
            tmStartTime.Visible = True
            tmEndTime.Visible = True
        Else
            _ShowTime = False
            tmStartTime.Visible = False
            tmEndTime.Visible = False
            tmStartTime.Text = "12:00 AM"
            tmEndTime.Text = "11:59 PM"
            ' The date pickers and the "to" label move back to their positions for the date-only
            ' layout, where the period reports label takes the place of the time pickers.
            dtEndDate.Left = 352
            lblTo.Left = 320
            dtStartDate.Left = 208
            lblPeriodReports.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Returns False when no fund is set or its EntityID is below 1, for example 0 for an unsaved
    ''' fund. The warning box is shown only once until RunReports clears _SelectFundWarningShown.
    ''' </summary>
    Private Function FundSelectionCheck() As Boolean
        FundSelectionCheck = True
        If _Fund Is Nothing Then
            If _SelectFundWarningShown = False Then
                MsgBox("Please select a fund first.")
                _SelectFundWarningShown = True
            End If
            FundSelectionCheck = False
        ElseIf _Fund.EntityID < 1 Then
            If _SelectFundWarningShown = False Then
                MsgBox("Please select a fund first.")
                _SelectFundWarningShown = True
            End If
            FundSelectionCheck = False
        End If
    End Function
End Class
