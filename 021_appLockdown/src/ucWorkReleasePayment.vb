' Records a paycheck for one work-release resident. The user picks the resident, the signouts in a
' date range are listed with a Pay checkbox, and an amount is entered. Saving passes the checked
' signouts, employers, deduction rules and amounts to WorkSignoutsList.Payment inside a database
' transaction and prints a receipt. Start must run first, since it loads the employers, their
' customer details and the facility's active deduction rules that binding and saving read. There
' are two modes: in grid mode the checked signouts define the pay period, while simple paycheck
' mode hides the grid and takes an employer from a combo; in both, selecting a resident or
' changing either date reloads _WorkReleases and calls UpdateDisplay.
Imports libLockdown.Globals
Imports libLockdown

Public Class ucWorkReleasePayment

    ''' <summary>
    ''' All work signouts that can be found on Entity's work release
    ''' </summary>
    Private _DisplayWorkReleases As WorkSignoutsList
    Private _Restrictions As New RestrictionList
    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Signouts for the selected resident, reloaded on each resident selection and each date
    ''' change; the grid is bound to a copy, and the Pay defaults and week count look entries up
    ''' here by ID.
    ''' </summary>
    Private _WorkReleases As New WorkSignoutsList
    ''' <summary>
    ''' The resident being paid; Nothing until a resident passes the active/closed check, and set
    ''' back to Nothing when one fails it.
    ''' </summary>
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Employer picked in cmbEmployer; save requires it only in simple paycheck mode.
    ''' </summary>
    Private _EmployerEntity As FinancialEntity
    ''' <summary>
    ''' First customer detail row of the picked employer; only its interval type is read, to label
    ''' the interval count field.
    ''' </summary>
    Private _EmployerDetail As CustomerDetail
    ''' <summary>
    ''' Employers of facility residents, loaded in Start; the grid's Employer column and fee percent
    ''' look up here, and in simple mode a save reloads it by the picked employer's ID before
    ''' passing it to Payment.
    ''' </summary>
    Private _Employers As New FinancialEntityList
    ''' <summary>
    ''' Customer details for the entities in _Employers, found by entity ID when the grid is bound.
    ''' </summary>
    Private _EmployerDetails As New CustomerDetailList

    ''' <summary>
    ''' Fee total of all deductions before Work Release Fee is paid to Facility
    ''' </summary>
    Private _Total As Long = 0

    ''' <summary>
    ''' Total of fees set aside for Employers
    ''' </summary>
    Private _FeeTotalHash As Hashtable = New Hashtable

    ''' <summary>
    ''' Active deduction rules of the current facility, loaded in Start; the deductions dialog
    ''' reorders and filters them, and a save outside deductions mode swaps in an empty list before
    ''' calling Payment.
    ''' </summary>
    Private _Deductions As New DeductionRuleList

    ''' <summary>
    ''' Deductions that have been removed for the session.
    ''' </summary>
    Private _RemovedDeductionRuleIDs As New ArrayList

    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Must be called once after the control is created: applies user options to the grid and the
    ''' nested controls, then loads the lookup lists that BindResidentGrid and cmdSave_Click depend
    ''' on before the first refresh.
    ''' </summary>
    Public Sub Start()

        ' The grid is hidden in simple paycheck mode, so its time formats are set only otherwise.
        If Not GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then
            If GlobalSettings.UserOptions.WorkSignout24HourTime Then
                gridResidents.DisplayLayout.Bands(0).Columns("Time Out").Format = "MM/dd/yyyy HH:mm"
                gridResidents.DisplayLayout.Bands(0).Columns("TimeIn").Format = "MM/dd/yyyy HH:mm"
            Else
                gridResidents.DisplayLayout.Bands(0).Columns("Time Out").Format = "MM/dd/yyyy hh:mm tt"
                gridResidents.DisplayLayout.Bands(0).Columns("TimeIn").Format = "MM/dd/yyyy hh:mm tt"
            End If
        End If

        chkPayDebt.Checked = GlobalSettings.UserOptions.WorkReleasePayDebtDefault

        ' Keeps inactive and merged accounts out of the search when paychecks to closed residents
        ' are off, matching the check in UcAccountFind1_AccountSelected.
        If Not GlobalSettings.UserOptions.EnablePaychecksClosedResidents Then
            UcAccountFind1.DisplayInactive = False
            UcAccountFind1.DisplayMerged = False
            UcAccountFind1.SearchInactiveDisabled = True
            UcAccountFind1.SearchMergedDisabled = True
        End If
        ' Negative amounts are blocked here; a zero amount is still refused at save time.
        UcAdd1.nmAmount.MinValue = 0
        UcAdd1.nmGrossAmount.MinValue = 0
        UcAdd1.RemoveCreditCardOption()
        UcAdd1.chkHoldFunds.Visible = False
        UcAdd1.chkIgnoreDebt.Visible = False
        UcAdd1.ShowIgnoreDebtOverride = True
        UcAccountFind1.AutoSelectNextControl = False
        UcAccountFind1.Focus()
        ' Employers load first because the customer-detail query is built from their entity ID
        ' list.
        _Employers.DBFind(True, FinancialEntityList.DBFindEnum.SearchByFacilityResidentsEmployers, FinancialEntity.EntityGroupEnum.Employer)
        _EmployerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityIDList, _Employers.BuildEntityIDListString)
        _Deductions.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, GlobalSettings.CurrentFacility.FacilityID)

        UpdateDisplay()

    End Sub
    ''' <summary>
    ''' Toggles Pay on the first selected row only, then recounts the interval weeks, since the
    ''' checked rows define the pay period.
    ''' </summary>
    Public Sub GridResidents_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridResidents.DoubleClick

        If gridResidents.Selected.Rows.Count > 0 Then
            gridResidents.Selected.Rows(0).Cells("Pay").Value = Not gridResidents.Selected.Rows(0).Cells("Pay").Value

            gridResidents.Update()

            If nmHoursWorked.Visible Then
                CalculateIntervalWorked()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reapplies option-driven visibility and rebinds the grid; called after Start, each resident
    ''' selection and each date change, and with an empty _WorkReleases it skips binding, so the
    ''' grid keeps what it last showed.
    ''' </summary>
    Private Sub UpdateDisplay()

        ' Any exception while refreshing is caught and shown, and the screen keeps whatever state
        ' it had reached.
        Try
            If GlobalSettings.UserOptions.WorkSignoutGrossAmount Then
                UcAdd1.ShowGrossAmount = True
            Else
                UcAdd1.ShowGrossAmount = False
            End If
            UcAdd1.ShowHoldFunds = False
            UcAdd1.chkIgnoreDebt.Visible = False

            If _WorkReleases.Count > 0 Then
                BindResidentGrid()
            End If

            ' Deductions mode replaces the flat work-release fee controls with the deductions link
            ' and the interval count.
            If GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
                lnkDeductions.Visible = True
                lblHoursWorked.Visible = True
                nmHoursWorked.Visible = True
                chkChargeWRFee.Visible = False
                chkFeePercentOverride.Visible = False
                lblFeeOverride.Visible = False
                nmFeePercent.Visible = False
            End If

            ' Simple mode swaps the signout grid for an employer combo and shows the interval
            ' count field.
            If GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then
                gridResidents.Visible = False
                cmbEmployer.Visible = True
                lblEmployer.Visible = True
                lblHoursWorked.Visible = True
                nmHoursWorked.Visible = True
                cmbEmployer.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
                cmbEmployer.ShowEmployers = True
            End If
            ' Recounts weeks from the Pay column whenever the count field shows and signouts are
            ' loaded, replacing any value the user typed.
            If nmHoursWorked.Visible AndAlso _WorkReleases.Count > 0 Then
                CalculateIntervalWorked()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Binds a fresh copy of _WorkReleases, then fills the computed columns row by row: employer
    ''' name, times, the default Pay state and the highest employer fee percent.
    ''' </summary>
    Private Sub BindResidentGrid()

        _DisplayWorkReleases = New WorkSignoutsList
        gridResidents.BeginUpdate()
        ' CurrentRows copies only rows not marked deleted.
        _WorkReleases.CopyInto(_DisplayWorkReleases.BaseDataset, "", DataViewRowState.CurrentRows)

        If _DisplayWorkReleases.Count > 0 Then

            ' A selection left from the previous binding is cleared so the double-click toggle
            ' acts only on a row the user picks in the new data.
            If gridResidents.Selected IsNot Nothing Then
                If gridResidents.Selected.Rows.Count > 0 Then
                    gridResidents.Selected.Rows.Clear()
                End If
            End If

            gridResidents.Visible = True
            gridResidents.DataSource = _DisplayWorkReleases
            gridResidents.DataBind()
            gridResidents.EndUpdate()
        Else
            gridResidents.EndUpdate()
        End If
        ' The fee percent is the largest commission rate among the listed employers, each divided
        ' by 1000; rates of 1500 and 2500 give 2.5.
        nmFeePercent.Value = 0
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridResidents.Rows
            Dim emp As FinancialEntity = _Employers.Find(CLng(row.Cells("EmployerEntityID").Text.Trim))
            Dim detail As CustomerDetail = _EmployerDetails.Find(emp.EntityID)
            If detail.CommissionRate / 1000 > nmFeePercent.Value Then
                nmFeePercent.Value = detail.CommissionRate / 1000
            End If
            row.Cells("Employer").Value = emp.Name
            Dim w As WorkSignouts = _WorkReleases.Find(WorkSignoutsList.FindEnum.ByWorkSignoutID, CLng(row.Cells("WorkSignoutID").Text.Trim))
            If w IsNot Nothing Then
                ' Times come from the source list entries found by WorkSignoutID, not from the
                ' copied rows.
                row.Cells("Time Out").Value = w.DateOut
                row.Cells("TimeIn").Value = w.DateIn
            End If
            ' Compares today's date at midnight with the full DateOut, so a signout that left
            ' today at 08:00 starts unchecked, while one that left yesterday, or exactly at
            ' today's midnight, starts checked.
            If System.DateTime.Now.Date < w.DateOut Then
                row.Cells("Pay").Value = False
            Else
                row.Cells("Pay").Value = True
            End If
        Next

        gridResidents.Refresh()

    End Sub
    ''' <summary>
    ''' Accepts the picked account only if it is active or closed-resident paychecks are enabled;
    ''' otherwise the search is cleared and _Entity reset so save has no resident to pay.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected

        _WorkReleases.Clear()
        If Entity.IsActive OrElse GlobalSettings.UserOptions.EnablePaychecksClosedResidents Then
            _Entity = Entity
            _WorkReleases.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityID, _Entity.EntityID)
            If _WorkReleases.Count > 0 Then
                ' The range runs from the first signout's DateOut to the last signout's DateIn,
                ' taking the list's order as given; the date handlers reload by this range.
                dtEnd.Value = _WorkReleases(_WorkReleases.Count - 1).DateIn
                dtStartDate.Value = _WorkReleases(0).DateOut
            End If
            UpdateDisplay()
        Else
            _Entity = Nothing
            MessageBox.Show("The resident is closed and paychecks to closed accounts accounts has not been enabled")
            UcAccountFind1.Clear()
        End If


        ' On a committed pick, focus moves to the next input for the mode: the amount entry in
        ' grid mode, the employer combo in simple mode; this also happens when the pick was
        ' rejected.
        If Not GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled AndAlso Committed Then
            UcAdd1.Focus()
        ElseIf Committed Then
            cmbEmployer.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Blocks a closed resident picked in the combo when closed-resident transactions are disabled;
    ''' otherwise records the employer and labels the interval field from the employer's interval
    ''' type.
    ''' </summary>
    Private Sub cmbEmployer_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles cmbEmployer.AccountSelected

        If Not Entity.IsActive AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents Then
            MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            cmbEmployer.Clear()
            cmbEmployer.Focus()
        Else
            _EmployerEntity = Entity

            Dim l As New CustomerDetailList
            ' Only the first detail row found for the employer is used.
            l.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _EmployerEntity.EntityID)
            _EmployerDetail = l(0)

            ' An interval type outside these four cases leaves the label text unchanged.
            Select Case _EmployerDetail.DeductionRuleIntervalType
                Case IDeductionRule.IntervalTypeEnum.Hour
                    lblHoursWorked.Text = "Hours Wkd."
                Case IDeductionRule.IntervalTypeEnum.Day
                    lblHoursWorked.Text = "Days Wkd."
                Case IDeductionRule.IntervalTypeEnum.Week
                    lblHoursWorked.Text = "Weeks Wkd."
                Case IDeductionRule.IntervalTypeEnum.Month
                    lblHoursWorked.Text = "Months Wkd."
            End Select
        End If

        If Committed Then
            UcAdd1.Focus()
        End If

    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        ' Removes this screen from the parent form's display stack; the parent must be a Form1.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub
    ''' <summary>
    ''' Reloads the resident's signouts between the two dates, each cut to its date part by a round
    ''' trip through the short date string so times of day are dropped; UpdateDisplay runs even with
    ''' no resident selected.
    ''' </summary>
    Private Sub dtStartdate_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.TextChanged
        If _Entity IsNot Nothing Then
            _WorkReleases.Clear()
            _WorkReleases.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityID, _Entity.EntityID, 0, CDate(CDate(dtStartDate.Text).ToShortDateString), CDate(CDate(dtEnd.Text).ToShortDateString), False)

        End If
        UpdateDisplay()
    End Sub
    ''' <summary>
    ''' Same reload as the start date handler, so a change to either bound queries with both.
    ''' </summary>
    Private Sub dtEnd_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEnd.TextChanged
        If _Entity IsNot Nothing Then
            _WorkReleases.Clear()
            _WorkReleases.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityID, _Entity.EntityID, 0, CDate(CDate(dtStartDate.Text).ToShortDateString), CDate(CDate(dtEnd.Text).ToShortDateString), False)

        End If
        UpdateDisplay()
    End Sub
    ''' <summary>
    ''' Validates the amounts and interval count, then inside a database transaction loads the
    ''' checked signouts and passes them with employers, rules and amounts to Payment; a returned
    ''' signout ID above zero closes the screen.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' With gross amounts on, gross pay is required, and a gross below the net amount goes
        ' ahead only on Yes; No and Cancel both stop the save.
        If GlobalSettings.UserOptions.WorkSignoutGrossAmount Then
            If UcAdd1.nmGrossAmount.Value = 0 Then
                MessageBox.Show("You must enter a Gross Pay amount")
                Exit Sub
            ElseIf UcAdd1.nmGrossAmount.Value < UcAdd1.nmAmount.Value Then
                If Not MessageBox.Show("The Gross Pay Amount is smaller then the Amount.  Are you sure this is what you want to do?", "Confirm", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                    Exit Sub
                End If
            End If
        End If
        ' A zero net amount is refused in every mode.
        If UcAdd1.nmAmount.Value = 0 Then
            MessageBox.Show("You must enter an amount")
            Return
        End If
        Dim workSignoutID As Long
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        If GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
            If _Deductions.Count > 0 Then
                ' Rules are prepared with ProcessDeductionRules before the interval check reads
                ' them and Payment receives them.
                _Deductions.ProcessDeductionRules()
            End If
            If nmHoursWorked.Value = 0 Then
                If GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled OrElse GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
                    ' A zero interval count would skip every interval-type rule, so the user must
                    ' confirm it when any such rule is present; declining returns focus to the
                    ' count field.
                    If HasIntervalRules() Then
                        ' The prompt takes its unit from the label, so "Days Wkd." becomes "days".
                        If MsgBox("You have entered 0 for the amount of " & lblHoursWorked.Text.Replace(" Wkd.", "").ToLower & " worked.  This will cause all interval type rules to not be charged.  Would you like to continue?", vbYesNo) = MsgBoxResult.No Then
                            nmHoursWorked.Focus()
                            Exit Sub
                        End If
                    End If

                End If

            End If
        End If

        Try
            Dim ok As Boolean = True

            ' Proceeds in grid mode when the grid has rows, or in simple mode when both a resident
            ' and an employer are chosen; otherwise the Else branch names what is missing.
            If (gridResidents.Rows.Count > 0 AndAlso Not GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled) OrElse ((_Entity IsNot Nothing AndAlso _EmployerEntity IsNot Nothing) AndAlso GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled) Then

                _Total = UcAdd1.nmAmount.Value

                If ok Then
                    If _Entity Is Nothing Then
                        ok = False
                    End If

                    ' A closed resident with closed-resident transactions disabled is rejected by
                    ' throwing, which the outer handler rolls back and shows.
                    If ok AndAlso GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents Then
                        If Not _Entity.IsActive Then
                            ok = False
                            Throw New Exception("The resident " & _Entity.DisplayName & " is closed.  Reopen them or remove them from the list and try the transaction again.")
                        End If

                    End If
                End If

                If ok Then

                    ' Each JoinTransaction is paired with the CommitTransaction at the end of its
                    ' Try block, or with the RollbackTransaction in that block's handler.
                    GlobalSettings.Database.JoinTransaction()
                    Dim EmployerCustomerDetails As New CustomerDetailList

                    Dim WorkSignoutList As New WorkSignoutsList
                    Try
                        GlobalSettings.Database.JoinTransaction()
                        WorkSignoutList.Clear()
                        'gather a list of all checkboxes that are selected
                        For Each row In gridResidents.Rows
                            ' Each checked row's signout is fetched by WorkSignoutID into
                            ' WorkSignoutList; unchecked rows stay out of the payment.
                            If row.Cells("Pay").Value = True Then
                                WorkSignoutList.DBFind(False, WorkSignoutsList.DBFindEnum.ByWorkSignoutID, row.Cells("WorkSignoutID").Value)
                            End If
                        Next

                        ' Simple mode may pay with no checked signouts; grid mode needs at least
                        ' one.
                        If WorkSignoutList.Count > 0 OrElse GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then

                            Dim TransactionAmount As Integer

                            'total amount paid to employer
                            If GlobalSettings.UserOptions.WorkSignoutGrossAmount Then
                                TransactionAmount = UcAdd1.nmGrossAmount.Value
                            Else
                                TransactionAmount = UcAdd1.nmAmount.Value
                            End If

                            Dim AmountEarned As Integer

                            ' -1 reaches Payment unless the fee override or deductions mode sets a
                            ' value; deductions mode wins, forcing 0 and turning the flat
                            ' work-release fee off.
                            AmountEarned = -1

                            If chkFeePercentOverride.Checked Then
                                'if override is checked
                                AmountEarned = nmFeePercent.Value
                            End If

                            If GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
                                AmountEarned = 0
                                chkChargeWRFee.Checked = False
                            Else
                                ' Outside deductions mode the loaded rules are replaced with an
                                ' empty list, so Payment receives none, and the field keeps that
                                ' empty list afterwards.
                                _Deductions = New DeductionRuleList
                            End If

                            If GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then
                                ' In simple mode _Employers is reloaded by the picked employer's
                                ' ID before it is passed to Payment.
                                _Employers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _EmployerEntity.EntityID)
                            End If
                            ' The ID Payment returns drives the receipt and, when above zero,
                            ' closing the screen.
                            workSignoutID = WorkSignoutList.Payment(_Employers, _Entity, UcAdd1.txtNumber.Text, UcAdd1.Type, Nothing, chkChargeWRFee.Checked, _Total, TransactionAmount, "", AmountEarned, _Deductions, chkPayDebt.Checked, nmHoursWorked.Value, UcAdd1.Comment)

                            PrintReceipt(ViewPrintEnum.Print, workSignoutID, False, True)
                        Else
                            MsgBox("Please select which days the resident is being paid for.")
                        End If
                        GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        'On an error of this sort roll back so the transaction is not left open.
                        GlobalSettings.Database.RollbackTransaction()
                        MsgBox(ex.Message)
                    End Try
                    ' workSignoutID stays 0 when nothing was paid or an exception was caught,
                    ' which keeps the screen open.
                    If workSignoutID > 0 Then
                        'worksignout was ok. close this...
                        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
                    End If
                End If
            Else
                If Not GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then
                    MessageBox.Show("Select the residents before saving")
                Else
                    ' Only the first missing choice is named.
                    If _Entity Is Nothing Then
                        MessageBox.Show("Select the resident before saving")
                    ElseIf _EmployerEntity Is Nothing Then
                        MessageBox.Show("Select the employer before saving")
                    End If

                End If

            End If

            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show(ex.Message)


        End Try

    End Sub
    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click

        UcAccountFind1.ActivateSearchOptionMenu()

    End Sub
    Private Sub UcAdd1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcAdd1.Load

    End Sub

    ''' <summary>
    ''' The fee percent field and its label are editable only while the override is checked;
    ''' BindResidentGrid still sets the value.
    ''' </summary>
    Private Sub chkFeePercentOverride_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFeePercentOverride.CheckStateChanged

        lblFeeOverride.Enabled = chkFeePercentOverride.Checked
        nmFeePercent.Enabled = chkFeePercentOverride.Checked

    End Sub
    ''' <summary>
    ''' Opens the rule override dialog on the full rule list, then reapplies the session's
    ''' removed-rule IDs as a filter on _Deductions.
    ''' </summary>
    Private Sub lnkDeductions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkDeductions.Click

        ' The filter is lifted so the dialog receives every rule, including ones removed earlier.
        _Deductions.DeactivateFilter()

        Dim f As New frmDeductionRuleOverride
        f.RuleDisplayMode = frmDeductionRuleOverride.RuleDisplayModeEnum.Active
        f.DeductionRules = _Deductions
        f.RemovedDeductionIDs = _RemovedDeductionRuleIDs
        Dim dr As DialogResult
        dr = f.ShowDialog(Me)
        If dr = Windows.Forms.DialogResult.OK Then
            If Not IsNothing(f.SelectedRule) Then
                ' OK with a selected rule reorders the list around a new DeductionRule built from
                ' the selection.
                _Deductions.OverrideRulePriority(New DeductionRule(f.SelectedRule))
            End If
        End If

        ' The removed IDs are taken back even when the dialog is cancelled; with none removed, the
        ' list stays unfiltered.
        _RemovedDeductionRuleIDs = f.RemovedDeductionIDs
        If _RemovedDeductionRuleIDs.Count > 0 Then
            _Deductions.ActivateFilter("DeductionRuleID not in " & ArrayToInList(_RemovedDeductionRuleIDs.ToArray), "", DataViewRowState.CurrentRows)
        End If

    End Sub
    ''' <summary>
    ''' Returns True at the first rule whose type is in DeductionRuleList.IntervalRuleTypes; with no
    ''' match the function ends without Return and so yields False, the Boolean default.
    ''' </summary>
    Private Function HasIntervalRules() As Boolean

        For Each Rule As DeductionRule In _Deductions
            If DeductionRuleList.IntervalRuleTypes.Contains(Rule.DeductionRuleType) Then
                Return True
            End If
        Next

    End Function
    ''' <summary>
    ''' Sets the interval count to the number of distinct calendar weeks among the checked signouts.
    ''' Weeks start on Sunday, under the en-US calendar. Checked days on a
    ''' Monday and a Friday of one week plus the next Tuesday give 2.
    ''' </summary>
    Private Sub CalculateIntervalWorked()
        ' Sundays that start the weeks seen so far; their count becomes the interval value.
        Dim weeksWorked As New ArrayList

        ' Distinct IDs of the checked rows.
        Dim workSignoutIDs As New ArrayList
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridResidents.Rows
            If row.Cells("Pay").Value = True Then
                If Not workSignoutIDs.Contains(row.Cells("WorkSignoutID").Value) Then
                    workSignoutIDs.Add(row.Cells("WorkSignoutID").Value)
                End If
            End If
        Next
        Dim cultureInfo As New System.Globalization.CultureInfo("en-US")
        Dim Calendar As System.Globalization.Calendar = cultureInfo.Calendar
        ' Walks _WorkReleases rather than the grid, so DateOut comes from the source list.
        For Each w As WorkSignouts In _WorkReleases
            If workSignoutIDs.Contains(w.WorkSignoutID) Then
                ' Subtracting the day-of-week number, Sunday 0 to Saturday 6, moves DateOut back
                ' to its week's Sunday: a Wednesday minus 3 days gives that Sunday.
                Dim i As Date = w.DateOut.Date.AddDays(-CInt(Calendar.GetDayOfWeek(w.DateOut)))
                If Not weeksWorked.Contains(i) Then
                    weeksWorked.Add(i)
                End If
            End If
        Next

        ' The value is a week count whatever unit the label shows.
        nmHoursWorked.Value = weeksWorked.Count

    End Sub


End Class
