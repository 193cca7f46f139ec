' Provides the reporting, receipt printing, jobs and restrictions parts of the resident screen,
' all working on the currently loaded resident in _Inmate. Report and receipt actions read the
' date range, bank account and checkboxes from the screen and hand each chosen report to print
' routines defined elsewhere. The jobs tab fills the shared _PayGrades, _Jobs and _JobAssignments
' fields, then binds the assignments to a grid whose row initialisation uses the first two as
' lookups to fill name columns. The restrictions tab loads restriction definitions into a combo of
' assignable choices and binds the resident's current assignments to a grid. Switching to any of
' these tabs is refused until the resident has a saved EntityID.
Imports libLockdown
Imports appLockdown.modUI
Imports appLockdown.modPrinting
Imports appLockdown.ucTransactionList
Imports System.Data
Imports Infragistics.Win.UltraWinEditors
Imports appLockdown.ucCustomFields
Imports appLockdown.ucMoneyOrder
Imports appLockdown.ucMailPackage
Imports appLockdown.ucAttachment
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports appLockdown.clsFinancialEntity
Imports appLockdown.ucResBalancePrinting

Partial Public Class ucInmate
    Inherits UserControl

    ''' <summary>
    ''' Shortcut overload that prints with ManualPrint left False.
    ''' </summary>
    Private Sub ShowTransactions(Destination As ViewPrintEnum)
        ShowTransactions(Destination, False)
    End Sub

    ''' <summary>
    ''' Shortcut overload that prints with WindowReceipt left False.
    ''' </summary>
    Private Sub ShowTransactions(Destination As ViewPrintEnum, ManualPrint As Boolean)
        ShowTransactions(Destination, ManualPrint, False)
    End Sub

    ''' <summary>
    ''' Prints one receipt per transaction selected in the transaction list, each through
    ''' PrintReceipt with the same destination and flags. Only a Nothing selection is stopped with a
    ''' message; a selection that exists but holds no transactions simply prints nothing.
    ''' </summary>
    Private Sub ShowTransactions(Destination As ViewPrintEnum, ManualPrint As Boolean, WindowReceipt As Boolean)
        Dim rptTransaction As New rptTransReceipt
        Dim t As Transaction
        If UcTransactionList1.SelectedTransactions Is Nothing Then
            MsgBox("First click on the transactions you want to view.")
            Exit Sub
        End If

        For Each t In UcTransactionList1.SelectedTransactions
            modPrinting.PrintReceipt(Destination, t.TransactionID, WindowReceipt, True, True, ManualPrint)

        Next
    End Sub

    ''' <summary>
    ''' Prints the receipt for the hold chosen in gridHolds, taking the transaction ID from the
    ''' selected row's TransactionID cell. Exactly one selected row is required; none or several
    ''' selected rows show the warning instead.
    ''' </summary>
    Private Sub ShowHoldTransaction(Destination As ViewPrintEnum)
        Dim rptTransaction As New rptTransReceipt
        Dim transList As New TransactionList
        Dim trans As Transaction
        Dim reason As String
        Dim eList As New FinancialEntityList
        If gridHolds.Selected.Rows.Count = 1 Then
            PrintReceipt(Destination, CLng(gridHolds.Selected.Rows(0).Cells("TransactionID").Value), False, True, True)
        Else
            MsgBox("Select a hold first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the help page by starting a process whose file name is a web address.
    ''' </summary>
    Private Sub cmdHelp_Click(sender As Object, e As System.EventArgs) Handles cmdHelp.Click
        Dim webSite As New Process
        webSite.StartInfo.FileName = "http://www.help-site.example/help/residentDemo.html"
        webSite.Start()
    End Sub

    ''' <summary>
    ''' Does nothing unless the debt export format setting equals 4. Otherwise it checks the
    ''' resident against SDCIO and shows the result in a message box: an empty response means the
    ''' data passes, and any other text is listed as what must be corrected.
    ''' </summary>
    Private Sub DoSdcValidationCheck()
        If Globals.GlobalSettings.UserOptions.DebtExportFormat = 4 Then
            Dim c As Contact = Nothing
            ' Refills _Contacts with the resident's primary contacts; the first one found is
            ' passed to the check, and Nothing is passed when there are none.
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _Inmate.EntityID, Contact.ContactType.Primary)
            If _Contacts.Count > 0 Then c = _Contacts(0)
            Dim strResponse As String = SDCIO.CheckResidentInformation(_Inmate, c, False)
            Dim strOutput As String
            If strResponse = "" Then
                strOutput = "The resident's information is valid for exporting."
            Else
                strOutput = "The resident's information is not valid for exporting. The Following needs to be fixed:" & vbNewLine + strResponse
            End If
            MsgBox(strOutput, MsgBoxStyle.Information, "SDC Validation Check")
        End If
    End Sub

    ''' <summary>
    ''' Runs, in a fixed order, every report whose checkbox is ticked, sending each to the same
    ''' destination. All of them share the account ID and the normalised start and end dates built
    ''' at the top, so several ticked boxes produce several separate reports from one click.
    ''' </summary>
    Private Sub RunReports(Destination As ViewPrintEnum)
        Dim bankAccounts As New BankAccountList
        bankAccounts.dbfind(2, "0", True)

        Dim AccountID As Integer
        ' The selected bank account item's DataValue is the account ID handed to the account-based
        ' reports.
        AccountID = CType(cmbBankAccount.SelectedItem.DataValue, Integer)

        Dim StartDate As Date, EndDate As Date
        ' Both dates are rebuilt from their short date text so the range covers whole days: a
        ' start of 3/5 at 2:15 PM becomes 3/5 12:00:00 AM, and an end of 3/9 at 8:00 AM becomes
        ' 3/9 11:59:59 PM before MaxDayDate is applied.
        StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        EndDate = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")
        EndDate = modGeneral.MaxDayDate(EndDate)

        If chkBalance.Checked = True Then RunBalanceReport(Destination, _Inmate, StartDate, EndDate, , AccountID)
        If chkMainBalance.Checked = True Then RunMainBalanceReport(Destination, _Inmate, StartDate, EndDate, AccountID)
        If chkBalanceDetails.Checked = True Then RunBalanceDetailReport(Destination, _Inmate, StartDate, EndDate, Globals.GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport, AccountID)
        If chkMainBalanceDetails.Checked = True Then RunMainBalanceDetailReport(Destination, _Inmate, StartDate, EndDate, AccountID)
        If chkSimpleBalanceDetails.Checked = True Then RunSimpleBalanceDetailReport(Destination, _Inmate, StartDate, EndDate, Globals.GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport, AccountID)
        If chkSimpleMainBalanceDetails.Checked = True Then RunSimpleMainBalanceDetailReport(Destination, _Inmate, StartDate, EndDate, Globals.GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport, AccountID)
        If chkBalanceDetailsSavings.Checked = True Then RunBalanceDetailSavingsReport(Destination, _Inmate, StartDate, EndDate, Globals.GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport, AccountID)
        If chkUnpaidDebt.Checked = True Then RunUnpaidDebtReport(Destination, _Inmate, StartDate, EndDate)
        If chkAllDebt.Checked = True Then RunAllDebtReport(Destination, _Inmate, StartDate, EndDate)
        If chkChecks.Checked = True Then RunCheckReport(Destination, _Inmate, StartDate, EndDate, AccountID)
        If chkMoneyReceipts.Checked = True Then RunMoneyReceiptReport(Destination, _Inmate, StartDate, EndDate, AccountID)
        If chkMoneyReceiptsWithGiftCard.Checked = True Then RunMoneyReceiptReport(Destination, _Inmate, StartDate, EndDate, AccountID, True)
        If chkRestrictions.Checked = True Then RunRestrictionReport(Destination, _Inmate)
        If chkProductSales.Checked = True Then RunProductOrderReport(Destination, _Inmate, StartDate, EndDate)
        If chkHousingHistory.Checked = True Then RunHousingHistoryReport(Destination, _Inmate, StartDate, EndDate)
        If chkIDHistory.Checked = True Then RunIDHistoryReport(Destination, _Inmate, StartDate, EndDate)

        ' The period mode is taken from the label text: exactly "By Period" turns it on, and any
        ' other text leaves it off.
        Dim byPeriod As Boolean = False
        If lblDebtLetterPeriod.Text = "By Period" Then byPeriod = True
        ' A debt letter is produced only when the resident's total debt is above zero. The
        ' resident is re-read into a FinancialEntityList because the letter routine takes a list,
        ' and any error is shown in a message so the reports after it still run.
        If chkDebtLetter.Checked = True Then
            If _Inmate.GetTotalDebt > 0 Then
                Try
                    Dim inmateList As New FinancialEntityList
                    inmateList.DBFind(True, 2, _Inmate.EntityID)
                    RunDebtLetterReport(Destination, inmateList, byPeriod, StartDate, EndDate, _DebtLetterMode)
                Catch ex As Exception
                    MsgBox("Error printing debt letter." & vbNewLine & ex.Message)
                End Try
            Else
                MsgBox("This resident has no unpaid debt.")
            End If
        End If

        If chkDebtWriteoff.Checked = True Then RunDebtWriteoffReport(Destination, _Inmate, StartDate, EndDate)
        ' Received property and property intake both go through RunReceivedPropertyReport and
        ' differ only in the final True or False argument.
        If chkResidentProperty.Checked = True Then RunReceivedPropertyReport(Destination, _Inmate, , StartDate, EndDate, , True)
        If chkPropertyLocation.Checked = True Then RunPropertyLocationReport(Destination, _Inmate, , StartDate, EndDate)
        If chkIndividualProperty.Checked = True Then RunIndividualPropertyReport(Destination, _Inmate, , StartDate, EndDate)
        If chkReleasedProperty.Checked = True Then RunReleasedPropertyReport(Destination, _Inmate, , StartDate, EndDate)
        If chkReturnedProperty.Checked = True Then RunReturnedPropertyReport(Destination, _Inmate, , StartDate, EndDate)
        If chkRetiredProperty.Checked = True Then RunRetiredPropertyReport(Destination, _Inmate, , StartDate, EndDate)
        If chkPropertyIntake.Checked = True Then RunReceivedPropertyReport(Destination, _Inmate, , StartDate, EndDate, , False)
        ' The work sign-out report gets StartDate, which is moved to midnight like the other
        ' reports.
        If chkWorkSignOuts.Checked = True Then RunSingleWorkSignoutReport(Destination, _Inmate, StartDate, MaxDayDate(dtEndDate.Value))
        If chkDebitCardReleases.Checked = True Then DebitCardReleaseReport(Destination, StartDate, EndDate, _Inmate)
        If chkPinHistory.Checked = True Then RunPinHistoryReport(Destination, _Inmate, StartDate, EndDate)

        Dim trip As TransactionList = Nothing
        ' Each TRIP debt report is followed by the SDC validation check, which only shows
        ' something when the export format setting is 4; ticking both boxes runs the check twice.
        If chkTripDebtReport.Checked = True Then
            RunTripDebtReport(Destination, _Inmate, StartDate, EndDate)
            DoSdcValidationCheck()
        End If

        If chkAllTripsDebt.Checked = True Then
            RunAllTRIPDebtsReport(Destination, _Inmate)
            DoSdcValidationCheck()
        End If

        If chkRestrictionHistory.Checked = True Then RunResRestrictionHistoryReport(Destination, _Inmate, StartDate, EndDate)
        ' The average balance report is sorted by ID, and the chkAverageBalanceUseDates state is
        ' passed along with the date range.
        If chkResidentAvgBalance.Checked = True Then RunAverageResidentBalancesReport(Destination, , _Inmate, StartDate, EndDate, chkAverageBalanceUseDates.Checked, (ucResBalancePrinting.SortOrder.ByID))
        ' The certificate uses only EndDate plus the month count typed into
        ' nmMonthsOfPrisonerAccount, not the start date.
        If chkCertificateOfAccount.Checked = True Then RunOfficialCertificateOfPrisonerAccount(Destination, , _Inmate, EndDate, nmMonthsOfPrisonerAccount.Text)
    End Sub

    ''' <summary>
    ''' View and print share RunReports and differ only in the destination passed.
    ''' </summary>
    Private Sub cmdView_Click(sender As System.Object, e As System.EventArgs)
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs)
        RunReports(ViewPrintEnum.Print)
    End Sub


    ''' <summary>
    ''' These four handlers highlight the label next to the birth date or book-in field while that
    ''' field has focus, and clear it when focus leaves.
    ''' </summary>
    Private Sub meBirthDate_Leave(sender As System.Object, e As System.EventArgs) Handles meBirthdate.Leave
        LabelUnFocus(lblBirthdate)
    End Sub

    Private Sub meBookIn_Enter(sender As System.Object, e As System.EventArgs) Handles meBookIn.Enter
        LabelFocus(lblBookIn)
    End Sub


    Private Sub meBirthDate_Enter(sender As System.Object, e As System.EventArgs) Handles meBirthdate.Enter
        LabelFocus(lblBirthdate)
    End Sub


    Private Sub meBookIn_Leave(sender As System.Object, e As System.EventArgs) Handles meBookIn.Leave
        LabelUnFocus(lblBookIn)
    End Sub

    ''' <summary>
    ''' The listed tabs depend on a resident record, so switching to them is cancelled while
    ''' EntityID is below 1; other tabs always open. The message depends on IsSSNValid: a valid SSN
    ''' prompts "Save the resident first", otherwise "Select a resident first".
    ''' </summary>
    Private Sub UltraTabControl1_ActiveTabChanging(sender As Object, e As ActiveTabChangingEventArgs) Handles UltraTabControl1.ActiveTabChanging
        Select Case e.Tab.Key
            Case "Reports", "Transactions", "Restrictions", "Orders", "Debt", "Payments", "Bonds", "Property", "Jobs", "Holds"
                If _Inmate.EntityID < 1 Then
                    e.Cancel = True

                    If _Inmate.IsSSNValid() = True Then
                        MsgBox("Save the resident first.", MsgBoxStyle.Information)
                    Else
                        MsgBox("Select a resident first.", MsgBoxStyle.Information)
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Widens the report range to run from 1/1/1990 up to the current moment.
    ''' </summary>
    Private Sub lblAllDates_Click(sender As System.Object, e As System.EventArgs) Handles lblAllDates.Click
        dtStartDate.Value = CDate("1/1/1990")
        dtEndDate.Value = Date.Now
    End Sub

    ''' <summary>
    ''' Editing the resident ID needs the ResidentIDEditing permission. The
    ''' ResidentIDAllowNonnumeric setting picks the text box or the numeric editor, which is brought
    ''' in front of the display label; the label and the edit icon are then hidden.
    ''' </summary>
    Private Sub picEditID_Click(sender As System.Object, e As System.EventArgs) Handles picEditID.Click
        If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ResidentIDEditing) = True Then
            If Globals.GlobalSettings.UserOptions.ResidentIDAllowNonnumeric = True Then
                txtID.Visible = True
                txtID.BringToFront()
            Else
                nmID.Visible = True
                nmID.BringToFront()
            End If

            lblIDDisplay.Visible = False
            picEditID.Visible = False
        Else
            MessageBox.Show("You are not allowed to edit Resident IDs.", "Lockdown")
        End If
    End Sub

    ''' <summary>
    ''' For an ID-type transaction the resident is re-read by EntityID and reloaded into this
    ''' control. In every case the transaction list is restarted and the status panel refreshed,
    ''' each only if its control has not been disposed, so the handler does not call into controls
    ''' that are already gone.
    ''' </summary>
    Private Sub UcTransactionList1_TransactionFixed(Transaction As Transaction) Handles UcTransactionList1.TransactionFixed
        If Transaction.Type = libLockdown.Transaction.TransactionType.ID Then
            Dim fel As New FinancialEntityList
            fel.DBFind(True, 2, Me.Inmate.EntityID)
            Me.LoadInmate(fel(0))
        End If

        'restart the transaction list
        If UcTransactionList1.IsDisposed = False Then
            UcTransactionList1.Start()
        End If

        If UcInmateStatus1.IsDisposed = False Then
            UcInmateStatus1.UpdateDisplay()
        End If

    End Sub

    ''' <summary>
    ''' Handler for the fix screen's TransactionsFixed event. It unhooks itself first so that one
    ''' subscription is handled once, then runs the single-transaction handler for each transaction,
    ''' which restarts the list and may reload the resident once per transaction.
    ''' </summary>
    Private Sub TransactionsFixed(Transactions As TransactionList)
        RemoveHandler _FixScreen.TransactionsFixed, AddressOf TransactionsFixed

        For Each t As Transaction In Transactions
            UcTransactionList1_TransactionFixed(t)
        Next
    End Sub

#Region "Jobs Tab"

    Private Sub StartJobsTab()
        LoadJobs()
    End Sub

    ''' <summary>
    ''' Pay grades and jobs are refreshed before the assignments are bound, because binding raises
    ''' InitializeRow, which reads both lists to fill the name columns. The query code passed to
    ''' DBFind depends on the current _ShowJobAssignments mode.
    ''' </summary>
    Private Sub LoadJobs()
        _PayGrades.DBFind(True, 0, 0)
        _Jobs.DBFind(True, 1, 0, 0)
        ' A new list is made on every load, so rows from the previous mode do not remain.
        _JobAssignments = New JobAssignmentsList

        Select Case _ShowJobAssignments
            Case ShowJobAssignments.ActiveMyFacility
                _JobAssignments.DBFind(True, 102, _Inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            Case ShowJobAssignments.ActiveInactiveMyFacility
                _JobAssignments.DBFind(True, 101, _Inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
            Case ShowJobAssignments.All
                _JobAssignments.DBFind(True, 6, _Inmate.EntityID, Globals.GlobalSettings.CurrentFacility.FacilityID)
        End Select

        ' The empty filter keeps every current row; the sort puts active assignments first, then
        ' the most recently terminated, then the most recently assigned.
        _JobAssignments.ActivateFilter("", "IsActive DESC, DateTerminated DESC, DateAssigned DESC", DataViewRowState.CurrentRows)
        DisplayJobAssignmentGrid()
    End Sub

    Private Sub DisplayJobAssignmentGrid()
        ' The selection is cleared before rebinding so that no selected rows are carried into the
        ' new data.
        gridJobs.Selected.Rows.Clear()
        gridJobs.Update()

        gridJobs.BeginUpdate()

        gridJobs.DataSource = _JobAssignments
        gridJobs.DataBind()
        gridJobs.EndUpdate()

    End Sub

    ''' <summary>
    ''' Fills the display-only JobName and PayGrade cells by looking up the row's JobID and
    ''' JobPayGradeID; when no match is found, the cell keeps its value. User-deleted rows are drawn
    ''' in red and others in black, and DateTerminated is hidden on active assignments.
    ''' </summary>
    Private Sub gridJobs_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridJobs.InitializeRow
        Dim pg As JobPayGrade
        Dim ja As JobAssignment
        Dim usr As User
        Dim rwj As ResidentWorkerJob
        Dim Column As UltraGridCell
        If _Jobs Is Nothing = False Then

            Column = e.Row.Cells("JobID")
            rwj = _Jobs.Find(Column.Value)
            If rwj Is Nothing = False Then
                e.Row.Cells("JobName").Value = rwj.Name
            End If
        End If

        Column = e.Row.Cells("JobPayGradeID")
        pg = _PayGrades.Find(Column.Value)

        If pg Is Nothing = False Then
            e.Row.Cells("PayGrade").Value = pg.Name
        End If

        If e.Row.Cells("IsUserDeleted").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        Else
            e.Row.CellAppearance.ForeColor = Color.Black
        End If

        If e.Row.Cells("IsActive").Value = True Then
            e.Row.Cells("DateTerminated").Hidden = True
        Else
            e.Row.Cells("DateTerminated").Hidden = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor modally with a blank assignment for this resident, then reloads the jobs
    ''' whether the dialog was saved or cancelled.
    ''' </summary>
    Private Sub cmdNewJobAssignment_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewJobAssignment.Click
        Dim je As New frmJobAssignmentEdit
        je.Resident = _Inmate
        je.Assignment = New JobAssignment
        je.ShowDialog()
        je.Dispose()

        LoadJobs()
    End Sub

    ''' <summary>
    ''' Reads the first selected assignment from the database by its JobAssignmentID instead of
    ''' using the bound row, edits it modally, then reloads; an ID that finds nothing shows a
    ''' message.
    ''' </summary>
    Private Sub gridJobs_DoubleClick(sender As Object, e As System.EventArgs) Handles gridJobs.DoubleClick
        If gridJobs.Selected.Rows.Count > 0 Then
            Dim jal As New JobAssignmentsList
            jal.DBFind(True, 1, gridJobs.Selected.Rows(0).Cells("JobAssignmentID").Value, 0)
            If jal.Count > 0 Then
                Dim je As New frmJobAssignmentEdit
                je.Resident = _Inmate
                je.Assignment = jal(0)
                je.ShowDialog()
                je.Dispose()
                LoadJobs()
            Else
                MessageBox.Show("Could not find the job assignment.", "Lockdown")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each click advances the mode one step through current, current plus old, and all including
    ''' deletes; once the value passes 2 it goes back to ActiveMyFacility. The label text is then
    ''' updated and the grid reloaded in the new mode.
    ''' </summary>
    Private Sub lblJobShowAll_Click(sender As System.Object, e As System.EventArgs) Handles lblJobShowAll.Click
        _ShowJobAssignments += 1
        If _ShowJobAssignments > 2 Then
            _ShowJobAssignments = ucInmate.ShowJobAssignments.ActiveMyFacility
        End If

        Select Case _ShowJobAssignments
            Case ShowJobAssignments.ActiveMyFacility
                lblJobShowAll.Text = "Showing Current"
            Case ShowJobAssignments.ActiveInactiveMyFacility
                lblJobShowAll.Text = "Showing Current+Old"
            Case ShowJobAssignments.All
                lblJobShowAll.Text = "Showing All+Deletes"
        End Select

        LoadJobs()
    End Sub

#End Region

#Region "Restrictions Tab"
    ''' <summary>
    ''' Clears the removal date, then shows either the remove-on date picker or the remove-after day
    ''' count, depending on the AssignRestrictionRemoveByDate setting, before loading the data.
    ''' </summary>
    Private Sub StartRestrictionsTab()
        dtRestrictionRemove.Value = Nothing

        If Globals.GlobalSettings.UserOptions.AssignRestrictionRemoveByDate Then
            lblRestrictionRemoveOn.Visible = True
            dtRestrictionRemove.Visible = True
            lblRestrictionRemoveAfter.Visible = False
            nmManualAssignDays.Visible = False
        Else
            lblRestrictionRemoveOn.Visible = False
            dtRestrictionRemove.Visible = False
            lblRestrictionRemoveAfter.Visible = True
            nmManualAssignDays.Visible = True
        End If

        LoadRestrictions()
    End Sub

    ''' <summary>
    ''' Reloads restriction definitions and the restriction users, then shows the assign and delete
    ''' buttons. They are hidden again for a saved resident whose primary bank account is set but
    ''' cannot be found in the global bank account list.
    ''' </summary>
    Private Sub LoadRestrictions()
        _Restrictions = New RestrictionList
        _Restrictions.dbfind(2, 0)

        _RestrictionUsers = New UserList
        _RestrictionUsers.DBFind(4, 0)

        cmdAssignRestriction.Visible = True
        cmdDeleteRestriction.Visible = True


        If Inmate.PrimaryBankAccountID <> 0 And Inmate.IsNew = False Then
            If Globals.GlobalSettings.BankAccounts.Find(1, Inmate.PrimaryBankAccountID) Is Nothing Then
                cmdAssignRestriction.Visible = False
                cmdDeleteRestriction.Visible = False
            End If
        End If

        DisplayRestrictions()
        DisplayAssignedRestrictions()
    End Sub

    Private Sub DisplayAssignedRestrictions()
        ' The resident's assignments are read again by EntityID on each display.
        RestrictionAssignments = New RestrictionAssignmentList
        RestrictionAssignments.DBFind(4, Inmate.EntityID)

        gridRestrictions.BeginUpdate()

        gridRestrictions.DataSource = New RestrictionAssignmentList
        gridRestrictions.DataSource = RestrictionAssignments
        gridRestrictions.EndUpdate()

    End Sub

    ''' <summary>
    ''' Lists in the combo only restrictions that are both manually assignable and active, sorted by
    ''' name, with each item's DataValue holding the Restriction object that SelectionChanged reads
    ''' back. The filter is removed afterwards, and the first item is selected only when at least
    ''' one was added, so an empty combo stays without a selection.
    ''' </summary>
    Private Sub DisplayRestrictions()
        Dim vl As ValueListItem
        Dim rest As Restriction
        cmbRestrictions.Items.Clear()

        _Restrictions.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        Dim i As Long = 0
        For Each rest In _Restrictions
            If rest.IsManualAssign = True And rest.IsActive = True Then
                vl = New ValueListItem
                vl.DisplayText = rest.Name
                vl.DataValue = rest
                cmbRestrictions.Items.Add(vl)
                i += 1
            End If
        Next
        _Restrictions.DeactivateFilter()
        If i > 0 Then cmbRestrictions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Prefills the day count and removal date from the chosen restriction. With ManualAssignDays
    ''' of 14, the count becomes 14 and the removal date becomes today plus 14 days; with zero or
    ''' less, the count is 0 and the date is cleared.
    ''' </summary>
    Private Sub cmbRestrictions_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles cmbRestrictions.SelectionChanged
        If cmbRestrictions.SelectedIndex >= 0 Then
            Dim r As Restriction = cmbRestrictions.SelectedItem.DataValue
            If r.ManualAssignDays > 0 Then nmManualAssignDays.Value = r.ManualAssignDays Else nmManualAssignDays.Value = 0
            If r.ManualAssignDays > 0 Then dtRestrictionRemove.Value = Date.Today.AddDays(r.ManualAssignDays) Else dtRestrictionRemove.Value = Nothing
        End If

    End Sub
#End Region


End Class
