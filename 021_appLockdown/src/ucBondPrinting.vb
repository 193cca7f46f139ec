' Lets the operator choose a fund and a date and time range, then view or print any set of checked
' fund and bond reports. Start sets the defaults, and the account finder's event stores the chosen
' fund in _Fund. The View and Print buttons both call RunReports, which parses the date and time
' fields into _StartDate and _EndDate and then runs each checked report in a fixed order. Reports
' that need a fund first pass through FundSelectionCheck. The per-fund Run methods read those
' shared fields, load a TransactionList, fill a report object and hand it to ShowReport.
Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class ucBondPrinting

    ''' <summary>
    ''' Set only by the AccountSelected handler and Nothing until then. The Run methods dereference
    ''' it without a Nothing check, so they depend on RunReports calling FundSelectionCheck before
    ''' them.
    ''' </summary>
    Private _Fund As libLockdown.FinancialEntity

    ''' <summary>
    ''' Filled by RunReports before any report runs. PeriodSubTitle and every Run method read these
    ''' values instead of the pickers.
    ''' </summary>
    Private _StartDate As Date
    Private _EndDate As Date

    ''' <summary>
    ''' This flag is only ever set to True, so the select-an-agency message appears at most once for
    ''' the life of the control, even when several fund reports are checked.
    ''' </summary>
    Private _SelectFundWarningShown As Boolean = False

    ''' <summary>
    ''' The host calls this after construction. It defaults both pickers to today and shows the two
    ''' self-bond checkboxes only when that user option is enabled.
    ''' </summary>
    Public Sub Start()

        dtStartDate.Value = Date.Today
        dtEndDate.Value = Date.Today

        If GlobalSettings.UserOptions.EnableSelfBondAgencyOptions = False Then
            chkOutstandingBonds.Visible = False
            chkDailyPaymentSummary.Visible = False
        Else
            chkOutstandingBonds.Visible = True
            chkDailyPaymentSummary.Visible = True
        End If

    End Sub

    Private Sub RunCollectionsReport(ByVal Destination As ViewPrintEnum)

        ' An EntityID below 1 counts as no fund. RunReports already filters this case through
        ' FundSelectionCheck, so this message only guards direct calls.
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim Trans As New libLockdown.TransactionList
        ' The query takes a lookup mode, the fund's ID, a 0 argument and the parsed range. Only
        ' the mode differs between the fund reports.
        Trans.DBFind(TransactionList.DBFindEnum.AllAgenciesAllCollections, _Fund.EntityID, 0, _StartDate, _EndDate)

        Dim rpt As New rptCollections
        rpt.Transactions = Trans
        rpt.Title = _Fund.DisplayName & " Collections"
        rpt.Entity = _Fund
        rpt.IsResidentOnlyReport = True

        rpt.SubTitle = PeriodSubTitle()

        ShowReport(Destination, rpt)

    End Sub

    Private Sub RunCheckReport(ByVal Destination As ViewPrintEnum)

        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim Trans As New libLockdown.TransactionList
        ' Selects checks by fund with the DisbursementsByFund mode. RunCheckPostingReport uses the
        ' post-date mode and the same report class instead.
        Trans.DBFind(TransactionList.DBFindEnum.DisbursementsByFund, _Fund.EntityID, 0, _StartDate, _EndDate)

        Dim rpt As New rptChecksDeposits
        rpt.Transactions = Trans
        rpt.Title = "Checks Written from " & _Fund.Name
        rpt.SubTitle = PeriodSubTitle()

        ShowReport(Destination, rpt)

    End Sub

    Private Sub RunCheckPostingReport(ByVal Destination As ViewPrintEnum)

        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim Trans As New libLockdown.TransactionList
        Trans.DBFind(TransactionList.DBFindEnum.DisbursementsByFundPostDate, _Fund.EntityID, 0, _StartDate, _EndDate)

        Dim rpt As New rptChecksDeposits
        rpt.Transactions = Trans
        ' This flag, plus the post-date query above, is all that separates the posting report from
        ' the checks-written report.
        rpt.IsPostingReport = True
        rpt.Title = "Check Postings from " & _Fund.Name
        rpt.SubTitle = PeriodSubTitle()

        ShowReport(Destination, rpt)

    End Sub

    Private Sub RunBalanceReport(ByVal Destination As ViewPrintEnum)

        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim Trans As New libLockdown.TransactionList
        Trans.DBFind(TransactionList.DBFindEnum.ByEntityID_ALL, _Fund.EntityID, 0, _StartDate, _EndDate)
        ' Drops rows whose TransactionType is 13000 and sorts newest first. TransactionID breaks
        ' ties between rows that share a DatePosted.
        Trans.ActivateFilter("TransactionType <> " & 13000L.ToString, "DatePosted DESC, TransactionID DESC")

        Dim rpt As New rptResTransactions
        rpt.Title = "Fund Transactions"
        rpt.SubTitle = PeriodSubTitle()
        rpt.Transactions = Trans
        rpt.Resident = _Fund

        ShowReport(Destination, rpt)

    End Sub

    Private Sub RunBalanceDetailReport(ByVal Destination As ViewPrintEnum)

        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim Trans As New TransactionList
        Dim Journal As New JournalList
        ' The journal query takes only the start date, while the transaction query below takes
        ' both ends of the range.
        Journal.DBFind(JournalList.DBFindEnum.ByEntityID, _Fund.EntityID, _StartDate)
        Trans.DBFind(TransactionList.DBFindEnum.ByEntityID_ALL, _Fund.EntityID, 0, _StartDate, _EndDate)
        ' Unlike the balance report, this keeps type 13000 and instead excludes types 19300 and
        ' 19400, with the same newest-first sort.
        Trans.ActivateFilter("TransactionType <> " & 19300L.ToString & _
                             " AND TransactionType <> " & 19400L.ToString, _
                             "DatePosted DESC, TransactionID DESC")

        Dim rpt As New rptResTransextra
        rpt.Title = "Fund Transaction Details"
        rpt.SubTitle = PeriodSubTitle()
        rpt.Transactions = Trans
        rpt.Journal = Journal
        rpt.Resident = _Fund

        ShowReport(Destination, rpt)

    End Sub

    Private Sub RunBondSweepReports(ByVal Destination As ViewPrintEnum)

        Dim Receipts As New TransactionList
        ' There is no EntityID guard here, so this relies entirely on RunReports having passed
        ' FundSelectionCheck.
        Receipts.DBFind(TransactionList.DBFindEnum.ReceivedByFund, _Fund.EntityID, 0, _StartDate, _EndDate)

        Dim SweepDrawerSql As String = String.Empty
        ' When a bond-agency cash drawer is configured, receipts posted to that drawer's bank
        ' account are filtered out along with voided ones. Without a drawer, only voided receipts
        ' are removed.
        If GlobalSettings.BondAgencyCashDrawer IsNot Nothing Then
            SweepDrawerSql = " AND BankAccountID <> " & GlobalSettings.BondAgencyCashDrawer.BankAccountID
        End If

        Receipts.ActivateFilter("IsVoided = 0" & SweepDrawerSql)

        Dim ReportConfrimed As Boolean = False
        ' A confirmation is needed only above five receipts. For example, 3 receipts print at
        ' once, while 6 ask first with No as the default button, and only Yes continues. Zero
        ' receipts shows a notice and prints nothing.
        If Receipts.Count > 5 Then
            If MessageBox.Show("There are " & Receipts.Count & " Bond Payment reports to print, are you sure?", "Confirm Reports", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ReportConfrimed = True
            Else
                ReportConfrimed = False
            End If
        ElseIf Receipts.Count = 0 Then
            MessageBox.Show("There are no reports to print", "Lockdown")
            ReportConfrimed = False
        Else
            ReportConfrimed = True
        End If

        If ReportConfrimed = True Then
            ' Produces one sweep report per remaining receipt, keyed by that receipt's
            ' TransactionID.
            For Each Rec As Transaction In Receipts
                RunBondSweepReport(Destination, Rec.TransactionID, _Fund.EntityID)
            Next
        End If

    End Sub

    Private Function PeriodSubTitle() As String
        ' Uses the current culture's short date and time formats, giving "Period <date> <time> to
        ' <date> <time>".
        Return "Period " & _StartDate.ToShortDateString & " " & _StartDate.ToShortTimeString & " to " & _EndDate.ToShortDateString & " " & _EndDate.ToShortTimeString
    End Function

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' Committed is ignored, so any selection replaces the fund used by the next run.
        _Fund = Entity
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        frmHelp.Show()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' CType throws if the parent form is not Form1, so this control must be hosted on that
        ' form to close itself through its display stack.
        Dim frmBase = CType(Me.ParentForm, appLockdown.Form1)
        frmBase.DisplayStack.CloseScreen(Me)
    End Sub

    ''' <summary>
    ''' Returns False when no fund is set or its EntityID is below 1. The result is built by
    ''' assigning to the function name.
    ''' </summary>
    Private Function FundSelectionCheck() As Boolean

        FundSelectionCheck = True

        If _Fund Is Nothing Then
            If _SelectFundWarningShown = False Then
                MsgBox("Please select an agency first.")
                _SelectFundWarningShown = True
            End If
            FundSelectionCheck = False
        End If


        ' This is a separate check because the block above cannot read EntityID when _Fund is
        ' Nothing.
        If _Fund IsNot Nothing Then
            If _Fund.EntityID < 1 Then
                If _SelectFundWarningShown = False Then
                    MsgBox("Please select an agency first.")
                    _SelectFundWarningShown = True
                End If
                FundSelectionCheck = False
            End If
        End If

    End Function

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)

        Dim EnteredTime As DateTime

        Dim frmWait As New frmWait
        frmWait.Message = "Preparing the report"
        frmWait.Show()
        ' Refresh paints the wait form before the long synchronous work below blocks the UI
        ' thread.
        frmWait.Refresh()

        Try
            If IsDate(dtStartDate.Text) Then
                ' The picker's date text is joined with the trimmed time text. CDate throws on an
                ' unreadable time, and the Finally block still closes the wait form.
                EnteredTime = CDate(dtStartDate.Text & " " & tmFrom.Text.Trim)
                _StartDate = MaxMinuteDate(EnteredTime)
            Else
                ' An unreadable start date falls back to a fixed early date so the range is
                ' effectively open-ended at the start. An unreadable end date falls back to the
                ' current time.
                _StartDate = Date.Parse("1/1/1990")
            End If
            If IsDate(dtEndDate.Text) Then
                EnteredTime = CDate(dtEndDate.Text & " " & tmTo.Text.Trim)
                _EndDate = MaxMinuteDate(EnteredTime)
            Else
                _EndDate = Now()
            End If

            ' These two reports run before any fund check because they do not take a fund. Reports
            ' always run in this code order, whatever order the boxes were checked in.
            If chkDailyPaymentSummary.Checked = True Then
                RunBondPaymentsSummaryReport(Destination, _StartDate, _EndDate, False)
            End If

            If chkOutstandingBonds.Checked = True Then
                RunOutstandingBondsReport(Destination, _StartDate, _EndDate)
            End If

            If chkAllBondsPaid.Checked = True Then
                If FundSelectionCheck() = True Then
                    RunAllBondsSweptReport(Destination, _Fund, _StartDate, _EndDate)

                    If GlobalSettings.UserOptions.PrintBondReceiptsWithCheck = True Then
                        If MsgBox("Printing the resident receipts for the bond payments could take several minutes.  Would you like to print the resident receipts?", MsgBoxStyle.YesNoCancel, "Print the Resident Receipts") = MsgBoxResult.Yes Then
                            ' Loop through the transactions and print
                            Dim TopTrans As New TransactionList
                            Dim Trans As New TransactionList
                            Dim Trans2 As New TransactionList
                            ' Loads bond sweep checks for the whole period with 0 as the entity,
                            ' then keeps only those whose PrimaryEntityID matches the chosen fund.
                            ' The same Trans list is reused for every matching check.
                            TopTrans.DBFind(True, TransactionList.DBFindEnum.BondSweepChecks, 0, 0, _StartDate, _EndDate)
                            For Each t As Transaction In TopTrans
                                If t.PrimaryEntityID = _Fund.EntityID Then
                                    Trans.DBFind(False, TransactionList.DBFindEnum.BondsSweptByCheckID, t.TransactionID)
                                End If
                            Next

                            For Each d As Transaction In Trans
                                ' For each swept bond, loads the debits made from that transaction
                                ' and prints one receipt per debit.
                                Trans2.DBFind(True, TransactionList.DBFindEnum.AllDebitsFromTransaction, d.TransactionID)
                                For Each t As Transaction In Trans2
                                    PrintReceipt(Destination, t.TransactionID, False, True)
                                Next
                            Next
                        End If
                    End If

                End If
            End If

            ' Because AndAlso short-circuits, FundSelectionCheck runs only for checked boxes, so
            ' an unchecked report never triggers the warning.
            If chkBalance.Checked = True AndAlso FundSelectionCheck() = True Then
                RunBalanceReport(Destination)
            End If

            If chkBalanceDetails.Checked = True AndAlso FundSelectionCheck() = True Then
                RunBalanceDetailReport(Destination)
            End If

            If chkChecks.Checked = True AndAlso FundSelectionCheck() = True Then
                RunCheckReport(Destination)
            End If

            If chkCheckPostings.Checked = True AndAlso FundSelectionCheck() = True Then
                RunCheckPostingReport(Destination)
            End If

            If chkCollections.Checked = True AndAlso FundSelectionCheck() = True Then
                RunCollectionsReport(Destination)
            End If

            If chkBondSweeps.Checked = True AndAlso FundSelectionCheck() = True Then
                RunBondSweepReports(Destination)
            End If

            If chkBondSheet.Checked = True AndAlso FundSelectionCheck() = True Then
                RunBondSheetReport(Destination, _Fund, _StartDate, _EndDate)
            End If

            If chkBondsWithPaymentsReceived.Checked = True AndAlso FundSelectionCheck() = True Then
                RunBondPaymentsSummaryReport(Destination, _StartDate, _EndDate, True, _Fund.EntityID)
            End If


            ' The bondsman totals report and the next two all-bonds and all-agency reports take no
            ' fund, so they run even when no fund is selected.
            If chkBondsmanTotals.Checked = True Then
                RunBondsmanTotalsReport(Destination, _StartDate, _EndDate)
            End If

            If chkAllBondsWithPayments.Checked = True Then
                RunAllBondsWithPaymentsReport(Destination, _StartDate, _EndDate)
            End If

            If chkAllBondAgencyPayments.Checked = True Then
                RunAllBondAgencyPaymentsReport(Destination, _StartDate, _EndDate)
            End If

            If chkBondPaymentDetails.Checked = True AndAlso FundSelectionCheck() = True Then
                RunBondPaymentDetailsReport(Destination, _StartDate, _EndDate, True, _Fund.EntityID)
            End If

            If chkUnremittedBonds.Checked = True AndAlso FundSelectionCheck() = True Then
                RunUnremittedBondsReport(Destination, _Fund, _StartDate, _EndDate)
            End If

        Finally
            ' This runs even when parsing or a report throws, so the wait form is never left open.
            frmWait.Close()
        End Try

    End Sub

    Private Sub UltraLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel1.Click

    End Sub

    Private Enum ResidentListType
        AllResidents = 1
        CurrentResidents = 2
        FormerResidents = 3
    End Enum


    ''' <summary>
    ''' Start is not called here, so date defaults and checkbox visibility are set only when the
    ''' host calls Start.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
