' Backs the resident report screen: check boxes and date pickers pick which reports run, and label
' clicks flip settings (group operation, merged mode, ID type, debt letter) that the report
' runners read later. View and Print both go to RunReports. RunReports runs each checked report in
' a fixed order, then hands off to RunPeriodReports. Nearly every runner takes its residents from
' GetResidents and its heading from PrintedSubTitle, so list type, groups and sort order reach
' each report the same way. While _bLoading is set, the change handlers leave the controls alone.
Imports libLockdown

''' <summary>
''' The resident report screen's choices and its View and Print: each checked report runs over
''' the residents of the chosen list type, groups and sort.
''' </summary>
Partial Public Class ucResBalancePrinting

    Private Enum QuickDates
        Unspecified = 0
        Today = 1
        WeekToDate = 2
        LastWeek = 3
        MonthToDate = 4
        LastMonth = 5
        YearToDate = 6
        Last4FullWeeks = 7
        AllDates = 8
    End Enum

    Public Enum SortOrder
        ByID
        ByName
        ByHousing
    End Enum

    ''' <summary>
    ''' Each value is its own bit, so the chosen fields combine with Or and are tested with HasFlag;
    ''' Name with DateOfBirth gives 5.
    ''' </summary>
    <Flags()>
    Public Enum DuplicateSelectors
        Name = 1
        SSN = 2
        DateOfBirth = 4
    End Enum

    ''' <summary>
    ''' This is the width in pixels the group list grows to when opened; timGroupExpand steps toward
    ''' it, or toward 0 when closing.
    ''' </summary>
    Private Const GroupListWidth As Integer = 200

#Region "Display"

    ''' <summary>Each report's own dates and limits are shown only while it is checked.</summary>
    Private Sub UpdateDisplay()
        ' Each report's date pair is enabled from that report's own check box, so a range can only
        ' be edited for a report that will run.
        dtScheduledStart.Enabled = chkScheduledPayments.Checked : dtScheduledEnd.Enabled = chkScheduledPayments.Checked
        chkSPFuture.Enabled = chkScheduledPayments.Checked
        dtReleaseStart.Enabled = chkResidentReleases.Checked : dtReleaseEnd.Enabled = chkResidentReleases.Checked
        dtWorkStart.Enabled = chkWorkSignouts.Checked : dtWorkEnd.Enabled = chkWorkSignouts.Checked
        dtUnpaidStart.Enabled = chkUnpaidSignouts.Checked : dtUnpaidEnd.Enabled = chkUnpaidSignouts.Checked
        dtBookingIDStart.Enabled = chkBookingIDChanges.Checked : dtBookingIDEnd.Enabled = chkBookingIDChanges.Checked
        dtOldResidentDebtStart.Enabled = chkOldResidentDebtCollection.Checked : dtOldResidentDebtEnd.Enabled = chkOldResidentDebtCollection.Checked
        dtDetailListStart.Enabled = chkBalanceDetailList.Checked : dtDetailListEnd.Enabled = chkBalanceDetailList.Checked
        dtRestrictionAssignsStart.Enabled = chkRestrictionAssigns.Checked : dtRestrictionAssignsEnd.Enabled = chkRestrictionAssigns.Checked
        cmbManualRestrictions.Enabled = chkRestrictionAssigns.Checked
        dtResidentEmailChoicesStart.Enabled = chkResidentEmailChoices.Checked : dtResidentEmailChoicesEnd.Enabled = chkResidentEmailChoices.Checked
        dtBalancesHistoric.Enabled = chkResBalanceHistoric.Checked
        dtAvgBalanceStart.Enabled = chkAvgBalanceDates.Checked : dtAvgBalanceEnd.Enabled = chkAvgBalanceDates.Checked
        nmMinBalance.Enabled = chkUseBalanceLimits.Checked : nmMaxBalance.Enabled = chkUseBalanceLimits.Checked
        nmMinDebt.Enabled = chkUseDebtLimits.Checked : nmMaxDebt.Enabled = chkUseDebtLimits.Checked
        nmAgingDebtDays.Enabled = chkUseAgingDebtDays.Checked
        ' A duplicate report needs at least one field to group by.
        If Not (chkDuplicateName.Checked Or chkDuplicateSSN.Checked Or chkDuplicateBirthday.Checked) Then chkDuplicateName.Checked = True
    End Sub

    ''' <summary>
    ''' One handler serves every choice that can change what is enabled. It does nothing while
    ''' _bLoading is set, so filling the screen does not rerun UpdateDisplay for each control as it
    ''' is set.
    ''' </summary>
    Private Sub Report_CheckedChanged(sender As Object, e As EventArgs) Handles chkScheduledPayments.CheckedValueChanged, chkSPFuture.CheckedValueChanged,
        chkResidentReleases.CheckedValueChanged, chkWorkSignouts.CheckedValueChanged, chkUnpaidSignouts.CheckedValueChanged, chkBookingIDChanges.CheckStateChanged,
        chkOldResidentDebtCollection.CheckStateChanged, chkBalanceDetailList.CheckStateChanged, chkRestrictionAssigns.CheckedValueChanged,
        chkResidentEmailChoices.CheckStateChanged, chkResBalanceHistoric.CheckStateChanged, chkAvgBalanceDates.CheckedValueChanged,
        chkUseBalanceLimits.CheckedValueChanged, chkUseDebtLimits.CheckedValueChanged, chkUseAgingDebtDays.CheckStateChanged,
        chkDuplicateName.CheckedChanged, chkDuplicateSSN.CheckedChanged, chkDuplicateBirthday.CheckedChanged, chkDebtSSN.CheckedChanged,
        UltraTabControl1.SelectedTabChanged, cmbListType.SelectionChangeCommitted
        If Not _bLoading Then UpdateDisplay()
    End Sub

    ''' <summary>A date typed in by hand clears the quick date choice and moves every report's dates.</summary>
    Private Sub dtDates_ValueChanged(sender As Object, e As EventArgs) Handles dtStartDate.ValueChanged, dtEndDate.ValueChanged
        ' The designer sets the dates before Start has filled the quick dates: nothing to move yet.
        If cmbQuickDates.Items.Count = 0 Then Exit Sub
        ' A hand-typed date resets the quick date choice to its first entry. When the change came
        ' from picking a quick date (_bSettingQuickDate) or from loading, the choice is kept.
        If _bSettingQuickDate = False AndAlso _bLoading = False Then cmbQuickDates.SelectedIndex = 0
        If IsDate(dtStartDate.Value) AndAlso IsDate(dtEndDate.Value) Then UpdateDates(dtStartDate.Value, dtEndDate.Value)
    End Sub

    Private Sub picBalanceDate_Click(sender As Object, e As EventArgs) Handles picBalanceDate.Click
        ' RunBalancesReport reads this Visible state as UseSinceDate, so hiding the date turns the
        ' since date off and drops the "On" date from the title.
        dtBalanceEnd.Visible = Not dtBalanceEnd.Visible
    End Sub

    Private Sub picIndigentDate_Click(sender As Object, e As EventArgs) Handles picIndigentDate.Click
        dtIndigentDate.Visible = Not dtIndigentDate.Visible
    End Sub

    ''' <summary>The groups list slides open or shut.</summary>
    Private Sub lblGroups_Click(sender As Object, e As EventArgs) Handles lblGroups.Click
        ' The same flag decides in GetResidents whether checked groups restrict the search, so a
        ' closed list means no group filtering. The operation label shows only while the list is
        ' open.
        _GroupBoxEnabled = Not _GroupBoxEnabled
        lblGroupOperation.Visible = _GroupBoxEnabled
        timGroupExpand.Start()
    End Sub

    Private Sub timGroupExpand_Tick(sender As Object, e As EventArgs) Handles timGroupExpand.Tick
        Dim Target As Integer = If(_GroupBoxEnabled, GroupListWidth, 0)
        ' The width moves at most 20 pixels per tick toward the target. Opening from 0 takes 10
        ' ticks to reach 200, and a last gap of 7 is closed by a step of 7. The width therefore
        ' lands exactly on Target and the timer stops.
        clbGroups.Width += Math.Sign(Target - clbGroups.Width) * Math.Min(20, Math.Abs(Target - clbGroups.Width))
        If clbGroups.Width = Target Then timGroupExpand.Stop()
    End Sub

    Private Sub lblGroupOperation_Click(sender As Object, e As EventArgs) Handles lblGroupOperation.Click
        ' The label names the other choice, the one a click turns to.
        If _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation Then
            lblGroupOperation.Text = "Any Group"
            _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation
        Else
            lblGroupOperation.Text = "All Groups"
            _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation
        End If
    End Sub

    Private Sub lblMerge_Click(sender As Object, e As EventArgs) Handles lblMerge.Click
        ' Merged mode decides whether residents with a MergeEntityID above 0 are kept in the
        ' duplicate report.
        _ShowMergedMode = Not _ShowMergedMode
        lblMerge.Text = If(_ShowMergedMode, "Show Merged", "Hide Merged")
    End Sub

    Private Sub lblInmateID_Click(sender As Object, e As EventArgs) Handles lblInmateID.Click
        ' This toggles between the two ID types; the label text is later handed to the duplicate
        ' report as its ID heading.
        _ResidentIDMode = If(_ResidentIDMode = FinancialEntity.ResidentIDTypes.ResidentIDString, FinancialEntity.ResidentIDTypes.BookingID, FinancialEntity.ResidentIDTypes.ResidentIDString)
        lblInmateID.Text = If(_ResidentIDMode = FinancialEntity.ResidentIDTypes.ResidentIDString, "Resident ID", "Booking ID")
    End Sub

    Private Sub lblAbandonedAccountForfeituresIDSelect_Click(sender As Object, e As EventArgs) Handles lblAbandonedAccountForfeituresIDSelect.Click
        _AbandonedAccountForfeituresBookingIDSelected = Not _AbandonedAccountForfeituresBookingIDSelected
        lblAbandonedAccountForfeituresIDSelect.Text = If(_AbandonedAccountForfeituresBookingIDSelected, "Booking ID", "Resident ID")
    End Sub

    ''' <summary>The letter chosen for the debt letters, among those the options enable.</summary>
    Private Sub lblDebtLetterMode_Click(sender As Object, e As EventArgs) Handles lblDebtLetterMode.Click
        ' Only letters the user options enable join the cycle, in the order second, third, missed
        ' payment.
        Dim Modes As New List(Of FinancialEntity.DebtLetterTypes)
        If GlobalSettings.UserOptions.DebtLetter2Enabled Then Modes.Add(FinancialEntity.DebtLetterTypes.Second)
        If GlobalSettings.UserOptions.DebtLetter3Enabled Then Modes.Add(FinancialEntity.DebtLetterTypes.Third)
        If GlobalSettings.UserOptions.PaymentPlansEnabled Then Modes.Add(FinancialEntity.DebtLetterTypes.MissedPayment)
        ' With no letter enabled, the mode and the label stay as they are.
        If Modes.Count = 0 Then Exit Sub
        ' IndexOf gives -1 when the current mode is not in the list, so the first one is picked.
        ' With Second and Third enabled and Third current, (1 + 1) Mod 2 = 0 goes back to Second.
        _DebtLetterMode = Modes((Modes.IndexOf(_DebtLetterMode) + 1) Mod Modes.Count)
        Select Case _DebtLetterMode
            Case FinancialEntity.DebtLetterTypes.MissedPayment : lblDebtLetterMode.Text = "Missed Payment"
            Case FinancialEntity.DebtLetterTypes.Third : lblDebtLetterMode.Text = "3rd Letter"
            Case Else : lblDebtLetterMode.Text = "2nd Letter"
        End Select
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        frmHelp.Show()
    End Sub

    Private Sub cmdExportForfeitures_Click(sender As Object, e As EventArgs) Handles cmdExportForfeitures.Click, btnShortExportForfeitures.Click
        ' Both export buttons share this. It only views, from a fixed early start date to the
        ' cutoff, so every forfeiture up to the cutoff is included.
        RunAccountForfeituresNotDisbursedReport(modPrinting.ViewPrintEnum.View, CDate("1/1/1990"), MaxDayDate(dtAccountForfeitureCutoff.Value))
    End Sub

#End Region

#Region "Reports"

    ''' <summary>The residents of the chosen list type and groups, in the chosen order; the groups are added to SubTitle.</summary>
    Private Function GetResidents(ByRef SubTitle As String) As FinancialEntityList
        Dim Residents As New FinancialEntityList
        Dim Find As FinancialEntityList.DBFindEnum
        ' Current and former residents map to the active and inactive groups; any other list type
        ' value searches the whole resident group.
        Select Case cmbListType.Value
            Case ResidentListType.CurrentResidents : Find = FinancialEntityList.DBFindEnum.ActiveGroup
            Case ResidentListType.FormerResidents : Find = FinancialEntityList.DBFindEnum.InactiveGroup
            Case Else : Find = FinancialEntityList.DBFindEnum.EntityGroup
        End Select
        ' Groups are read from the picker even while it is closed. They only restrict the search
        ' when the list is open and at least one group came back. _GroupOperation decides whether
        ' a resident must be in any or all of them.
        Dim Groups As RestrictionList = GetGroupsFromPicker(clbGroups, SubTitle)
        If _GroupBoxEnabled AndAlso Groups.Count > 0 Then
            Residents.DBFindByRestriction(True, Find, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, Groups, _GroupOperation)
        Else
            Residents.DBFind(True, Find, FinancialEntity.EntityGroupEnum.Resident)
        End If
        ' The filter argument is empty, so every found row stays; only the sort, taken from the
        ' sort option's index, is applied.
        Residents.ActivateFilter("", GetFilterString(optSort.CheckedIndex), DataViewRowState.CurrentRows)
        Return Residents
    End Function

    Private Function PrintedSubTitle() As String
        ' The list type is added on a second line only when one is selected.
        Return "Printed: " & Date.Today.ToLongDateString() & " By " & GlobalSettings.CurrentUser.UserName & If(cmbListType.SelectedItem Is Nothing, "", vbCrLf & cmbListType.Text)
    End Function

    ''' <summary>Runs every checked report in the screen's order.</summary>
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        ' Without a bank account set on the screen, the cash drawer's account is used for every
        ' report in this run.
        Dim BankAccountID As Integer = If(_BankAccount Is Nothing, GlobalSettings.CashDrawer.BankAccountID, _BankAccount.BankAccountID)
        ' The reports run one after another inside one Try. The first exception ends the run,
        ' skips the later checked reports and is shown to the user; Finally restores the cursor
        ' either way.
        Try
            Cursor = Cursors.WaitCursor
            If chkBalanceByID.Checked Then RunBalancesReport(Destination, New rptResidentBalances, "Resident Balances", BankAccountID, False)
            If chkBalanceHousing.Checked Then RunBalancesReport(Destination, New rptResidentBalances, "Resident Balances By Housing", BankAccountID, True)
            If chkBalanceRoster.Checked Then RunBalancesReport(Destination, New rptResidentBalanceRoster, "Resident Balance Roster", BankAccountID, True)
            If chkIndigents.Checked Then RunBalancesReport(Destination, New rptResidentBalances, "Indigent Residents", BankAccountID, False, True)
            If chkDebt.Checked Then RunBalancesReport(Destination, New rptResidentBalances, "Resident Debt", BankAccountID, False, False, True)
            If chkResidentLevels.Checked Then RunBalancesReport(Destination, New rptResidentBalanceLevels, "Resident Levels", BankAccountID, True)
            If chkResBalanceHistoric.Checked Then RunResBalanceReportForDateHistoric(Destination, dtBalancesHistoric.Value, cmbListType.Value, optSort.CheckedIndex, GetReportBankAccountSubtitle(BankAccountID))
            If chkResidentListJobs.Checked Then RunResidentListReport(Destination, New rptResidentBalanceJobs, "Resident Jobs")
            If chkResidentLocations.Checked Then RunResidentListReport(Destination, New rptResidentLocations, "Resident Locations")
            If chkSensitiveSearchIDs.Checked Then
                Dim SubTitle As String = ""
                ' This report does not use the subtitle gathered here.
                RunSensitiveSearchIDReport(Destination, GetResidents(SubTitle))
            End If
            If chkScheduledPayments.Checked Then
                Dim Report As New rptScheduledPayments With {.StartDate = CDate(dtScheduledStart.Value).Date, .EndDate = MaxDayDate(dtScheduledEnd.Value), .FutureView = chkSPFuture.Checked}
                RunResidentListReport(Destination, Report, "Scheduled Payments")
            End If
            If chkScheduledPaymentsSummary.Checked Then
                Dim Plans As New AutoTransactionList
                ' All plans are loaded, then the row filter keeps only active ones.
                Plans.DBFind(AutoTransactionList.DBFindEnum.All, 0)
                Plans.ActivateFilter("IsActive=1", "", DataViewRowState.CurrentRows)
                RunResidentListReport(Destination, New rptScheduledPaymentsSummary With {.AutoTransactions = Plans}, "Scheduled Payments Summary")
            End If
            If chkResidentEmailChoices.Checked Then
                Dim Choices As New IndigentEmailChoiceList
                ' The sort option's index is added to ByDateOrderBySSN, so the find values that
                ' follow it must stay in the same order as the sort options.
                Choices.DBFind(True, IndigentEmailChoiceList.DBFindEnum.ByDateOrderBySSN + optSort.CheckedIndex, CDate(dtResidentEmailChoicesStart.Value).Date, MaxDayDate(dtResidentEmailChoicesEnd.Value))
                RunResidentListReport(Destination, New rptResidentEmailChoices With {.Choices = Choices}, "Resident E-mail Choices")
            End If
            ' A literal is passed ByRef, so the group names GetResidents adds are dropped.
            If chkResidentAvgBalanceStatement.Checked Then RunAverageResidentBalancesReport(Destination, GetResidents(""), Nothing, CDate(dtAvgBalanceStart.Value).Date, MaxDayDate(dtAvgBalanceEnd.Value), chkAvgBalanceDates.Checked, optSort.CheckedIndex)
            ' Without a chosen restriction the assignment report is skipped with no message.
            If chkRestrictionAssigns.Checked AndAlso cmbManualRestrictions.SelectedItem IsNot Nothing Then RunRestrictionAssignmentReport(Destination, cmbManualRestrictions.Value)
            If chkDuplicateReport.Checked Then RunDuplicateResidentsReport(Destination)
            If chkResidentReleases.Checked Then RunReleasesReport(Destination, CDate(dtReleaseStart.Value).Date, MaxDayDate(dtReleaseEnd.Value))
            ' The period reports run last, inside the same Try, so their errors are caught here
            ' too.
            RunPeriodReports(Destination, BankAccountID)
        Catch ex As Exception
            MsgBoxLog("Error running resident reports", ErrorMsgType.PopupError, "", ex.Message, ex)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>The balance reports share their residents, accounts, limits and the balance date.</summary>
    Private Sub RunBalancesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Report As Object, ByVal Title As String, ByVal BankAccountID As Integer, ByVal ByHousing As Boolean, Optional ByVal IndigentsOnly As Boolean = False, Optional ByVal Debt As Boolean = False, Optional ByVal WithBalances As Boolean = False)
        ' The subtitle starts with the printed line and bank account; GetResidents then adds the
        ' chosen groups.
        Dim SubTitle As String = PrintedSubTitle() & GetReportBankAccountSubtitle(BankAccountID)
        Dim Residents As FinancialEntityList = GetResidents(SubTitle)
        ' Housing reports replace the sort with HousingFilter, which is passed as the sort
        ' argument just as GetFilterString is in GetResidents.
        If ByHousing Then Residents.ActivateFilter("", HousingFilter, DataViewRowState.CurrentRows)
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        ' Indigent runs read the indigent date and its visibility; all others read the balance
        ' date.
        Dim BalanceDate As Date = If(IndigentsOnly, dtIndigentDate.Value, dtBalanceEnd.Value)
        ' Report is an Object, so these members are bound at run time. A report type lacking one
        ' fails here, and the error reaches RunReports' handler.
        Report.Residents = Residents
        Report.Accounts = Accounts
        Report.BankAccountID = BankAccountID
        Report.ShowLocationColumn = ByHousing
        Report.UseSinceDate = If(IndigentsOnly, dtIndigentDate.Visible, dtBalanceEnd.Visible)
        Report.SinceDate = MaxDayDate(BalanceDate)
        Report.UseBalanceLimits = If(Debt, chkUseDebtLimits.Checked, chkUseBalanceLimits.Checked)
        ' Debt limits are entered as positive amounts and become negated, swapped balance bounds.
        ' Min debt 10 and max debt 50 give MinBalance -50 and MaxBalance -10.
        Report.MinBalance = If(Debt, -nmMaxDebt.Value, nmMinBalance.Value)
        Report.MaxBalance = If(Debt, -nmMinDebt.Value, nmMaxBalance.Value)
        If IndigentsOnly Then Report.IndigentsOnly = True
        If Debt Then
            Report.DebtRpt = True
            Report.SSNOnDebt = chkDebtSSN.Checked
        End If
        ' The Resident Levels run is flagged IsResidentLevelsReport. The Resident Balances and
        ' Levels run passes WithBalances True and leaves the flag unset.
        If TypeOf Report Is rptResidentBalanceLevels AndAlso Not WithBalances Then Report.IsResidentLevelsReport = True
        If TypeOf Report Is rptResidentBalances OrElse TypeOf Report Is rptResidentBalanceRoster Then Report.EnableSavings = chkSavings.Checked
        ' The date is added to the title only when the since date is in use.
        Report.Title = Title & If(Report.UseSinceDate, " On " & BalanceDate.ToShortDateString, "")
        Report.SubTitle = SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

    Private Sub RunResidentListReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Report As Object, ByVal Title As String)
        Dim SubTitle As String = PrintedSubTitle()
        Report.Residents = GetResidents(SubTitle)
        Report.Title = Title
        Report.SubTitle = SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>The releases in the period, each with the transactions under it.</summary>
    Private Sub RunReleasesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Releases As New TransactionList
        Releases.DBFind(True, TransactionList.DBFindEnum.ResidentReleases, StartDate, EndDate, Nothing)
        Dim Children As New TransactionList
        For Each Release As Transaction In Releases
            ' Child transactions are looked up once per release and gathered in one list, which
            ' the report gets next to the releases.
            Children.DBFind(False, TransactionList.DBFindEnum.ChildTransactions, Release.TransactionID)
        Next
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        Dim SubTitle As String = PrintedSubTitle()
        Dim Report As New rptReleasesBetweenDates With {.DateStart = StartDate, .DateEnd = EndDate}
        Report.Residents = GetResidents(SubTitle)
        Report.Accounts = Accounts
        Report.ReleaseTransactionsChildren = Children
        Report.ReleaseTransactions = Releases
        Report.Title = "Resident Releases"
        ' The period goes on the first line, above the printed line and the groups.
        Report.SubTitle = StartDate.ToShortDateString & " to " & EndDate.ToShortDateString & vbCrLf & SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>Residents that share every chosen field (name, SSN, birthday) are listed together.</summary>
    Private Sub RunDuplicateResidentsReport(ByVal Destination As modPrinting.ViewPrintEnum)
        ' Each checked field adds its bit. Once UpdateDisplay has run, at least Name is checked,
        ' so Selectors is not 0.
        Dim Selectors As DuplicateSelectors = If(chkDuplicateName.Checked, DuplicateSelectors.Name, 0) Or If(chkDuplicateSSN.Checked, DuplicateSelectors.SSN, 0) Or If(chkDuplicateBirthday.Checked, DuplicateSelectors.DateOfBirth, 0)
        Dim SubTitle As String = PrintedSubTitle()
        Dim Groups As New Dictionary(Of String, List(Of FinancialEntity))
        For Each Resident As FinancialEntity In GetResidents(SubTitle)
            ' Unless merged mode is on, residents merged into another (MergeEntityID above 0) are
            ' left out.
            If Not _ShowMergedMode AndAlso Resident.MergeEntityID > 0 Then Continue For
            ' Fields not chosen stay empty between the bars, so they never split a group. With
            ' name only, first name A and last name B give "B, A||". Names are trimmed and
            ' upper-cased so case does not matter; SSN and birthday are compared as their text.
            Dim Key As String = If(Selectors.HasFlag(DuplicateSelectors.Name), (Resident.LastName & ", " & Resident.FirstName).Trim.ToUpper, "") & "|" &
                                If(Selectors.HasFlag(DuplicateSelectors.SSN), Resident.SSNString, "") & "|" &
                                If(Selectors.HasFlag(DuplicateSelectors.DateOfBirth), Resident.Birthday.ToShortDateString, "")
            ' Every resident is added, so groups of one are handed to the report as well.
            If Not Groups.ContainsKey(Key) Then Groups(Key) = New List(Of FinancialEntity)
            Groups(Key).Add(Resident)
        Next
        Dim Report As New rptDuplicateResidents
        Report.DuplicateResidents = Groups
        Report.DuplicateSelectors = Selectors
        Report.Merged = _ShowMergedMode
        Report.rIDtype = _ResidentIDMode
        Report.ResidentBookingID = lblInmateID.Text
        Report.Title = "Duplicate Residents"
        Report.SubTitle = SubTitle
        ShowReport(Destination, Report, "", 1)
    End Sub

#End Region

End Class
