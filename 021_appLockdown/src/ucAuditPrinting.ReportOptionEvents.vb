' Event handlers and helpers for the report option controls of the audit printing user control.
' Most option labels cycle their own Text through a fixed set of values when clicked, so the
' current choice is held only in that label's Text. A few handlers instead flip private Boolean
' fields, `_DebtLetterMode`, or a global user option. The cash drawer grid keeps a per-drawer
' include flag in `_dctCashDrawerInclude`: `BindCashDrawerGrid` seeds missing IDs before binding,
' `InitializeRow` copies each flag into its row, and `CellChange` writes user edits back. The
' three export handlers share one pattern: choose a bank account, ask for a file, show a wait
' form, build the report from the date and time pickers, and close the wait form in `Finally`.
Imports libLockdown

Partial Public Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    Private Sub LoadTransactionTypes()
        ' Clearing first lets the list be rebuilt on repeated calls without duplicating items.
        cmbTransactionTypes.Clear()

        Dim newValueListItem As New Infragistics.Win.ValueListItem

        newValueListItem.DisplayText = "All"
        ' The "All" entry carries the plain value 0 rather than a `TransactionType` member, so a
        ' reader of the selection can tell "All" apart from the three specific types.
        newValueListItem.DataValue = 0
        cmbTransactionTypes.Items.Add(newValueListItem)

        newValueListItem = New Infragistics.Win.ValueListItem
        newValueListItem.DisplayText = "Add"
        newValueListItem.DataValue = Transaction.TransactionType.Add
        cmbTransactionTypes.Items.Add(newValueListItem)


        newValueListItem = New Infragistics.Win.ValueListItem
        newValueListItem.DisplayText = "Bill"
        newValueListItem.DataValue = Transaction.TransactionType.Bill
        cmbTransactionTypes.Items.Add(newValueListItem)


        newValueListItem = New Infragistics.Win.ValueListItem
        newValueListItem.DisplayText = "Bill Payment"
        newValueListItem.DataValue = Transaction.TransactionType.BillPayment
        cmbTransactionTypes.Items.Add(newValueListItem)

        ' Selecting index 0 makes "All" the default, so the combo never starts with no selection.
        cmbTransactionTypes.SelectedIndex = 0
    End Sub


    Private Sub lblHousingSort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHousingSort.Click
        ' The label strings come from the enum names with underscores turned into spaces, e.g.
        ' `Name_Sort` becomes "Name Sort".
        Dim strName As String = [Enum].GetName(GetType(modPrinting.enumSortType), modPrinting.enumSortType.Name_Sort).Replace("_", " ")
        Dim strHousing As String = [Enum].GetName(GetType(modPrinting.enumSortType), modPrinting.enumSortType.Housing_Sort).Replace("_", " ")
        ' Any text other than the name sort string, including an unset label, switches to name
        ' sort, so one click always leaves the label on one of the two valid values.
        If lblHousingSort.Text = strName Then
            lblHousingSort.Text = strHousing
        Else
            lblHousingSort.Text = strName
        End If
    End Sub

    Private Sub lblHousingSortMainResidentBalanceDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHousingSortMainResidentBalanceDetails.Click
        ' Same name/housing toggle as the housing sort label, kept separately for the main
        ' resident balance details option.
        Dim strName As String = [Enum].GetName(GetType(modPrinting.enumSortType), modPrinting.enumSortType.Name_Sort).Replace("_", " ")
        Dim strHousing As String = [Enum].GetName(GetType(modPrinting.enumSortType), modPrinting.enumSortType.Housing_Sort).Replace("_", " ")
        If lblHousingSortMainResidentBalanceDetails.Text = strName Then
            lblHousingSortMainResidentBalanceDetails.Text = strHousing
        Else
            lblHousingSortMainResidentBalanceDetails.Text = strName
        End If
    End Sub


    Private Sub lblTrialBalancePeriod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTrialBalancePeriod.Click
        Dim strNormal As String = [Enum].GetName(GetType(modPrinting.enumTrialBalancePeriod), modPrinting.enumTrialBalancePeriod.Normal).Replace("_", " ")
        Dim strYearToDate As String = [Enum].GetName(GetType(modPrinting.enumTrialBalancePeriod), modPrinting.enumTrialBalancePeriod.Year_To_Date).Replace("_", " ")
        ' Unlike the sort toggles, this uses `ElseIf` with no `Else`, so a label whose text
        ' matches neither period string is left unchanged by the click.
        If lblTrialBalancePeriod.Text = strNormal Then
            lblTrialBalancePeriod.Text = strYearToDate
        ElseIf lblTrialBalancePeriod.Text = strYearToDate Then
            lblTrialBalancePeriod.Text = strNormal
        End If
    End Sub


    Private Sub lblTrialBalanceSubPeriod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTrialBalanceSubPeriod.Click
        ' Same Normal / Year To Date toggle as the trial balance period label, with the same rule
        ' that unmatched text is left as it is.
        Dim strNormal As String = [Enum].GetName(GetType(modPrinting.enumTrialBalancePeriod), modPrinting.enumTrialBalancePeriod.Normal).Replace("_", " ")
        Dim strYearToDate As String = [Enum].GetName(GetType(modPrinting.enumTrialBalancePeriod), modPrinting.enumTrialBalancePeriod.Year_To_Date).Replace("_", " ")
        If lblTrialBalanceSubPeriod.Text = strNormal Then
            lblTrialBalanceSubPeriod.Text = strYearToDate
        ElseIf lblTrialBalanceSubPeriod.Text = strYearToDate Then
            lblTrialBalanceSubPeriod.Text = strNormal
        End If
    End Sub

    Private Sub nmCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmLedgerAccount.ValueChanged

    End Sub

    Private Sub chkGeneralLedgerSubAcct_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGeneralLedgerSubAcct.CheckStateChanged
        ' The ledger account number can be edited only while the sub-account box is checked;
        ' unchecking disables it but does not clear its value.
        If chkGeneralLedgerSubAcct.Checked Then
            nmLedgerAccount.Enabled = True
        Else
            nmLedgerAccount.Enabled = False
        End If
    End Sub

    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        ' When the selected tab changes, check editors on every other tab page are unchecked, so
        ' options ticked on a tab the user left do not stay on.
        Dim ctls As IEnumerator = Nothing


        Dim tabVal As Infragistics.Win.UltraWinTabControl.UltraTab
        For Each tabVal In UltraTabControl1.Tabs
            ' Tabs are matched by `Key`, so the selected tab is skipped and its check boxes keep
            ' their state.
            If tabVal.Key <> UltraTabControl1.SelectedTab.Key Then
                ctls = tabVal.TabPage.Controls.GetEnumerator()
                Dim ctlValue As Object
                While ctls.MoveNext
                    ctlValue = ctls.Current
                    ' The exact type is compared, and only direct children of the tab page are
                    ' enumerated. Check editors inside nested containers, or of a derived type,
                    ' are not cleared.
                    If ctlValue.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
                        Dim chkVal As Infragistics.Win.UltraWinEditors.UltraCheckEditor = ctlValue
                        chkVal.Checked = False
                    End If
                End While


            End If

        Next


    End Sub

    Private Sub gridCashDrawers_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridCashDrawers.InitializeRow
        ' The row's Include cell is filled from the dictionary by drawer ID converted to Long.
        ' This relies on `BindCashDrawerGrid` having added every listed drawer's ID before
        ' binding.
        e.Row.Cells("Include").Value = _dctCashDrawerInclude.Item(CLng(e.Row.Cells("CashDrawerID").Value))
    End Sub

    Private Sub BindCashDrawerGrid()
        ' Setting the flag makes `gridCashDrawers_CellChange` ignore any cell change events raised
        ' while the grid is loading.
        _CashDrawerBindInProgress = True
        CashDrawerList1.DBFind(CashDrawerList.DBFindEnum.AllActive, 0)
        ' The filter keeps current rows only and orders the drawers by Name, which is the order
        ' they appear in the grid.
        CashDrawerList1.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each objCashDrawer As CashDrawer In CashDrawerList1
            ' Existing entries are kept, so include choices made before a rebind survive it, and
            ' newly seen drawers default to included.
            If Not _dctCashDrawerInclude.ContainsKey(objCashDrawer.CashDrawerID) Then
                _dctCashDrawerInclude.Add(objCashDrawer.CashDrawerID, True)
            End If
        Next

        ' `BeginUpdate` and `EndUpdate` suspend grid painting while the data source is replaced
        ' and bound.
        gridCashDrawers.BeginUpdate()
        gridCashDrawers.DataSource = CashDrawerList1
        gridCashDrawers.DataBind()
        gridCashDrawers.EndUpdate()
        _CashDrawerBindInProgress = False
    End Sub

    Private Sub gridCashDrawers_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridCashDrawers.CellChange
        If _CashDrawerBindInProgress Then
            Exit Sub
        End If
        ' The cell's `Text` is read rather than its `Value` because during `CellChange` the Text
        ' already reflects the pending edit. It is stored under the row's drawer ID so a later
        ' rebind restores it.
        _dctCashDrawerInclude.Item(CLng(e.Cell.Row.Cells("CashDrawerID").Value)) = e.Cell.Row.Cells("Include").Text
    End Sub

    Private Sub chkResidentReceiptTotals_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkResidentReceiptTotals.CheckStateChanged
        ' Enabled simply mirrors the check box, so the receipt total count is editable only while
        ' totals are requested.
        nmTotalResidentReceipts.Enabled = chkResidentReceiptTotals.Checked
    End Sub

    Private Sub lblIncludeFacilityResidentReceiptTotals_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIncludeFacilityResidentReceiptTotals.Click
        Dim strInclude As String = [Enum].GetName(GetType(modPrinting.enumIncludeFunds), modPrinting.enumIncludeFunds.Include_Funds).Replace("_", " ")
        Dim strExclude As String = [Enum].GetName(GetType(modPrinting.enumIncludeFunds), modPrinting.enumIncludeFunds.Exclude_Funds).Replace("_", " ")
        ' Any text other than the include string switches to include, so the label always ends on
        ' one of the two fund options.
        If lblIncludeFacilityResidentReceiptTotals.Text = strInclude Then
            lblIncludeFacilityResidentReceiptTotals.Text = strExclude
        Else
            lblIncludeFacilityResidentReceiptTotals.Text = strInclude
        End If
    End Sub


    Private Sub lblDebtLetterMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDebtLetterMode.Click
        ' The three options are read from the global settings on each click, so changes to them
        ' take effect on the next click.
        Dim boolDebtLetter2Enabled As Boolean = Globals.GlobalSettings.UserOptions.DebtLetter2Enabled()
        Dim boolDebtLetter3Enabled As Boolean = Globals.GlobalSettings.UserOptions.DebtLetter3Enabled()
        Dim boolPaymentPlanEnabled As Boolean = Globals.GlobalSettings.UserOptions.PaymentPlansEnabled()

        ' Each click advances the letter mode one step. First goes to Second only when letter 2 is
        ' enabled, and otherwise stays First. Second goes to Third when letter 3 is enabled, else
        ' straight to Missed Payment. Third goes to Missed Payment. Missed Payment has no branch,
        ' so further clicks leave it there. For example, with letter 3 disabled the clicks give
        ' First, Second, Missed Payment, then stop.
        If _DebtLetterMode = FinancialEntity.DebtLetterTypes.First Then  'Letter 1 -> Letter 2
            If boolDebtLetter2Enabled = True Then
                lblDebtLetterMode.Text = "Second Letter"
                _DebtLetterMode = FinancialEntity.DebtLetterTypes.Second
            End If
        ElseIf _DebtLetterMode = FinancialEntity.DebtLetterTypes.Second Then   'Letter 2 -> Letter 3
            If boolDebtLetter3Enabled = True Then
                lblDebtLetterMode.Text = "Third Letter"
                _DebtLetterMode = FinancialEntity.DebtLetterTypes.Third
            Else
                lblDebtLetterMode.Text = "Missed Payment"
                _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
            End If
        ElseIf _DebtLetterMode = FinancialEntity.DebtLetterTypes.Third Then    'Letter 3 -> Missed Payment
            lblDebtLetterMode.Text = "Missed Payment"
            _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
        End If
    End Sub


    Private Sub LoadDepositorInfoSwitch()
        ' The label text is derived from the global option, which keeps the label in step with the
        ' setting each time this is called.
        If Globals.GlobalSettings.UserOptions.GiftCardTransactionsDepositorInfoEnabled Then
            lblDepositorInfoSwitch.Text = "Include Depositor Info"
        Else
            lblDepositorInfoSwitch.Text = "Exclude Depositor Info"
        End If
    End Sub

    Private Sub lblDepositroInfoSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepositorInfoSwitch.Click
        ' The click changes the global user option itself rather than a field of this control,
        ' then redraws the label from it.
        Globals.GlobalSettings.UserOptions.GiftCardTransactionsDepositorInfoEnabled = Not Globals.GlobalSettings.UserOptions.GiftCardTransactionsDepositorInfoEnabled
        LoadDepositorInfoSwitch()
    End Sub

    Private Sub lblBalanceDetailsSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBalanceDetailsSort.Click
        ' Same name/housing sort toggle, here for the balance details report.
        Dim strName As String = [Enum].GetName(GetType(modPrinting.enumSortType), modPrinting.enumSortType.Name_Sort).Replace("_", " ")
        Dim strHousing As String = [Enum].GetName(GetType(modPrinting.enumSortType), modPrinting.enumSortType.Housing_Sort).Replace("_", " ")
        If lblBalanceDetailsSort.Text = strName Then
            lblBalanceDetailsSort.Text = strHousing
        Else
            lblBalanceDetailsSort.Text = strName
        End If
    End Sub

    Private Sub lblSortReceiptType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSortReceiptType.Click
        ' The label cycles Money Order, then Check, then ACH Deposit, then back to Money Order.
        ' Any other text falls into `Case Else` and is left unchanged.
        Select Case lblSortReceiptType.Text
            Case "Money Order"
                lblSortReceiptType.Text = "Check"
            Case "Check"
                lblSortReceiptType.Text = "ACH Deposit"
            Case "ACH Deposit"
                lblSortReceiptType.Text = "Money Order"
            Case Else
        End Select
    End Sub

    Private Sub btnTransactionByCategoryReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransactionByCategoryReport.Click

    End Sub
    Private Sub lblResidentDetailedBalancesExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResidentDetailedBalancesExport.Click
        Dim blnLoadProgressShown As Boolean = False
        Try
            Dim strFilename As String
            ' The trust fund bank account is the default. The combo's selection replaces it only
            ' when the combo holds more than two items and something is selected.
            Dim intBankAccountID As Integer = Globals.GlobalSettings.BankAccountTrustFund.BankAccountID

            If cmbBankAccount.Items.Count > 2 Then
                If cmbBankAccount.SelectedIndex >= 0 Then intBankAccountID = cmbBankAccount.SelectedItem.DataValue
            End If
            strFilename = modGeneral.SaveFileDialogPath("", "C:\Lockdown", "*Excel Worksheets|*.xls", "*.xls", True, ".xls", "")

            ' An empty file name is treated as a cancelled dialog, in which case nothing is shown
            ' or exported.
            If strFilename <> "" Then
                Dim objReport As New ResidentDetailedBalances
                frmWait.Message = "Preparing Export"
                frmWait.Show()
                frmWait.Refresh()
                ' The flag is set only after `Show`, so `Finally` closes the wait form only when
                ' it was actually opened.
                blnLoadProgressShown = True
                ' The start is the short date text of the date picker, a space, and the trimmed
                ' time text, parsed back with `CDate`. A time text that cannot be parsed raises an
                ' error here.
                objReport.StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim)
                objReport.EndDate = MaxMinuteDate(CDate(CDate(dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim))
                objReport.UseBookingID = _ResidentDetailedBalancesBookingIDSelected
                ' Unlike the two check listing exports, this data query receives only the end date
                ' and the booking/resident ID choice, not the start date.
                objReport.data = modReports.getResidentDetailedBalancesReportData(intBankAccountID, objReport.EndDate, _ResidentDetailedBalancesBookingIDSelected)
                ' More than 63000 rows stops the export with a message. `Exit Sub` inside the
                ' `Try` still runs `Finally`, so the wait form is closed.
                If objReport.data.Count > 63000 Then
                    System.Windows.Forms.MessageBox.Show("There were too many transactions to export.  Please reduce the date range on the export.")
                    Exit Sub
                End If
                objReport.Export(strFilename)
                System.Windows.Forms.MessageBox.Show("Resident Detailed Balances Export Complete: " & vbCrLf & strFilename, "Export Complete")
            End If

        Finally
            If blnLoadProgressShown = True Then
                frmWait.Close()
            End If


        End Try
    End Sub

    Private Sub lblCheckListingSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCheckListingSelect.Click
        ' The Boolean field, not the label, holds the choice. The label text is rewritten from it
        ' after each flip and the field is passed to the check listing export.
        _CheckListingBookingIDSelected = Not (_CheckListingBookingIDSelected)
        If _CheckListingBookingIDSelected = True Then
            lblCheckListingSelect.Text = "Booking ID"
        Else
            lblCheckListingSelect.Text = "Resident ID"

        End If
    End Sub

    Private Sub lblVoidedCheckListingSelect_Click(sender As Object, e As EventArgs) Handles lblVoidedCheckListingSelect.Click
        ' The field toggled here feeds both the `UseBookingID` flag and the data query of the
        ' voided check listing export.
        _VoidedCheckListingBookingIDSelected = Not (_VoidedCheckListingBookingIDSelected)
        If _VoidedCheckListingBookingIDSelected = True Then
            lblVoidedCheckListingSelect.Text = "Booking ID"
        Else
            lblVoidedCheckListingSelect.Text = "Resident ID"
        End If
    End Sub

    Private Sub lblResidentDetailedBalancesIDSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblResidentDetailedBalancesIDSelect.Click
        ' The field toggled here is read by the resident detailed balances export for both the
        ' report and its data query.
        _ResidentDetailedBalancesBookingIDSelected = Not (_ResidentDetailedBalancesBookingIDSelected)
        If _ResidentDetailedBalancesBookingIDSelected = True Then
            lblResidentDetailedBalancesIDSelect.Text = "Booking ID"
        Else
            lblResidentDetailedBalancesIDSelect.Text = "Resident ID"

        End If

    End Sub

    Private Sub lblCheckListingExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckListingExport.Click
        Dim blnLoadProgressShown As Boolean = False
        Try
            Dim strFilename As String
            Dim intBankAccountID As Integer = Globals.GlobalSettings.BankAccountTrustFund.BankAccountID

            ' Same bank account rule as the detailed balances export: the combo overrides the
            ' trust fund account only when it holds more than two items and has a selection.
            If cmbBankAccount.Items.Count > 2 Then
                If cmbBankAccount.SelectedIndex >= 0 Then intBankAccountID = cmbBankAccount.SelectedItem.DataValue
            End If
            strFilename = modGeneral.SaveFileDialogPath("", "C:\Lockdown", "*Excel Worksheets|*.xls", "*.xls", True, ".xls")

            If strFilename <> "" Then
                Dim objReport As New CheckListing
                frmWait.Message = "Preparing Export"
                frmWait.Show()
                frmWait.Refresh()
                blnLoadProgressShown = True
                objReport.StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim)
                objReport.EndDate = MaxMinuteDate(CDate(CDate(dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim))
                objReport.UseBookingID = _CheckListingBookingIDSelected
                ' This query takes both the start and end of the range, built from the date
                ' pickers and time fields, plus the booking/resident ID choice.
                objReport.data = modReports.getCheckListingReportData(intBankAccountID, objReport.StartDate, objReport.EndDate, _CheckListingBookingIDSelected, True)
                ' Over 63000 rows aborts before any file is written, with `Finally` still closing
                ' the wait form.
                If objReport.data.Count > 63000 Then
                    System.Windows.Forms.MessageBox.Show("There were too many transactions to export.  Please reduce the date range on the export.")
                    Exit Sub
                End If
                objReport.Export(strFilename)
                System.Windows.Forms.MessageBox.Show("Check Listing Export Complete: " & vbCrLf & strFilename, "Export Complete")
            End If

        Finally
            If blnLoadProgressShown = True Then
                frmWait.Close()
            End If
        End Try
    End Sub

    Private Sub lblVoidedCheckListingExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVoidedCheckListingExport.Click
        ' Follows the same steps as the check listing export, but fills a `VoidCheckListing` from
        ' the voided check data query using the voided listing's own ID choice.
        Dim blnLoadProgressShown As Boolean = False
        Try
            Dim strFilename As String
            Dim intBankAccountID As Integer = Globals.GlobalSettings.BankAccountTrustFund.BankAccountID

            If cmbBankAccount.Items.Count > 2 Then
                If cmbBankAccount.SelectedIndex >= 0 Then intBankAccountID = cmbBankAccount.SelectedItem.DataValue
            End If
            strFilename = modGeneral.SaveFileDialogPath("", "C:\Lockdown", "*Excel Worksheets|*.xls", "*.xls", True, ".xls")

            If strFilename <> "" Then
                Dim objReport As New VoidCheckListing
                frmWait.Message = "Preparing Export"
                frmWait.Show()
                frmWait.Refresh()
                blnLoadProgressShown = True
                objReport.StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim)
                objReport.EndDate = MaxMinuteDate(CDate(CDate(dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim))
                objReport.UseBookingID = _VoidedCheckListingBookingIDSelected
                objReport.data = modReports.getVoidCheckListingReportData(intBankAccountID, objReport.StartDate, objReport.EndDate, _VoidedCheckListingBookingIDSelected, True)
                If objReport.data.Count > 63000 Then
                    System.Windows.Forms.MessageBox.Show("There were too many transactions to export.  Please reduce the date range on the export.")
                    Exit Sub
                End If
                objReport.Export(strFilename)
                System.Windows.Forms.MessageBox.Show("Voided Check Listing Export Complete: " & vbCrLf & strFilename, "Export Complete")
            End If

        Finally
            If blnLoadProgressShown = True Then
                frmWait.Close()
            End If
        End Try
    End Sub

    Private Sub btnTransactionByCategoryReport_Click_1(sender As Object, e As EventArgs) Handles btnTransactionByCategoryReport.Click
        ' The existing window is shown again while it is still open. Once `isFormClosed` reports
        ' it closed, a new instance replaces it. The field must already hold an instance before
        ' the first click, since `isFormClosed` is read before any `New`.
        If _frmTransactionByCategory.isFormClosed = False Then
            _frmTransactionByCategory.Show()
        Else
            _frmTransactionByCategory = New frmTransactionByCategory
            _frmTransactionByCategory.Show()
        End If
    End Sub
End Class
