' Builds billing and collections reports for the selected fund and sends each one to a view or
' print destination. Start and the constructor set up the controls from the global user options,
' including the tag list that every tag-filtered query reads. Each Run method first checks that a
' fund is selected. It then queries a TransactionList by _Fund, _StartDate, _EndDate,
' _BankAccounts and usually the selected tag, fills a report object and hands it to ShowReport.
' The two Toggle methods flip the enabled state of most report checkboxes. Both use the colour of
' lblCombinedDebt as their shared on/off marker.
Partial Public Class ucFundPrinting
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The report methods apply group restrictions only when this is True and the picker returns at
    ''' least one group, so a hidden picker means no group filtering.
    ''' </summary>
    Private ReadOnly Property GroupsEnabled As Boolean
        Get
            Return clbGroups.Visible
        End Get
    End Property

    Public Sub Start()
        ' All three pickers default to today, so a report run without changes covers a single day.
        dtStartDate.Value = Date.Today
        dtEndDate.Value = Date.Today
        dtReportsUntil.Value = Date.Today

        nmCode.MaxValue = libLockdown.Globals.GlobalSettings.UserOptions.ProductOrderCodeMax

        ' The combo is only hidden here, and LoadTags still runs. This way cmbTags always has a
        ' selected item whose DataValue the report queries read, even when tagging is off.
        If libLockdown.Globals.GlobalSettings.UserOptions.EnableTransactionTagging Then
            cmbTags.Visible = True
        Else
            cmbTags.Visible = False
        End If
        LoadTags()

        ' The report methods later read the user's group choices from this same clbGroups list
        ' through GetGroupsFromPicker.
        LoadGroupsPicker(clbGroups)

        ' The label is hidden only when exactly one bank account exists; zero or several leave it
        ' visible.
        If libLockdown.Globals.GlobalSettings.BankAccounts.Count = 1 Then
            lblBankAccounts.Visible = False
        End If

        ' Both forfeiture checkboxes are hidden together and are never shown again here when the
        ' option is off.
        If libLockdown.Globals.GlobalSettings.UserOptions.AccountForfeitureReportVisible = False Then
            chkResidentForfeitures.Visible = False
            chkAccountForfeituresNotDisbursed.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The fields are set before InitializeComponent, and both toggle flags start False. The group
    ''' operation defaults to AND, so several selected groups are combined with AND unless something
    ''' changes it.
    ''' </summary>
    Public Sub New()
        _ShowTime = False
        _BankAccountSelect = New frmSelectBankAccounts
        _SelectFundWarningShown = False
        CommentColumnReportsToggled = False
        GroupReportsToggled = False
        _GroupOperation = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The relabel must follow InitializeComponent, because the checkbox does not exist before
        ' it. The designer text stays for any format other than SDC.
        If libLockdown.Globals.GlobalSettings.UserOptions.DebtExportFormat = libLockdown.modMisc.DebtExportFormat.SDC Then
            chkTRIPDebtSummary.Text = "SDC Debt Summary"
        End If
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the tag combo, so repeated calls do not duplicate entries. Two fixed
    ''' entries come first: "Select a Tag" (-1) and "Untagged" (0). After them comes one entry per
    ''' tag, carrying its TagID. The selected DataValue is passed as the last DBFind argument in
    ''' tag-filtered reports.
    ''' </summary>
    Private Sub LoadTags()
        cmbTags.Items.Clear()
        Dim TagList As New libLockdown.TagList

        ' The All find mode is used, so every stored tag is listed.
        TagList.DBFind(libLockdown.TagList.DBFindEnum.All, 0)

        Dim item As New Infragistics.Win.ValueListItem
        item.DisplayText = "Select a Tag"
        item.DataValue = -1
        cmbTags.Items.Add(item)

        item = New Infragistics.Win.ValueListItem
        item.DisplayText = "Untagged"
        item.DataValue = 0
        cmbTags.Items.Add(item)

        For Each t As libLockdown.Tag In TagList
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = t.Name
            item.DataValue = t.TagID
            cmbTags.Items.Add(item)
        Next t

        ' Index 0 makes -1 the default tag value for the report queries.
        cmbTags.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each call inverts the enabled state of every report checkbox not on the exempt list and
    ''' unchecks them. A second call re-enables them but does not restore their checks.
    ''' </summary>
    Private Sub ToggleGroupReports()
        ' Checkboxes whose Name appears here keep their state; matching is by exact control name.
        Dim DoNotDisableList As New ArrayList
        DoNotDisableList.Add("chkResidentCollections")
        DoNotDisableList.Add("chkResidentBilling")
        DoNotDisableList.Add("chkAllResidentDebt")
        DoNotDisableList.Add("chkCurrentResidentDebt")
        DoNotDisableList.Add("chkFormerResidentDebt")

        'This Toggles Group Report Appearance by Changing the Color of the Combined Resident(Label) to the Color of a Disabled Checkbox if its already a disabled checkbox
        If lblCombinedDebt.Appearance.ForeColor = SystemColors.GrayText Then
            ' When the label is already gray, it is set back to the colour 64, 80, 100. This lets
            ' a second call undo the first.
            lblCombinedDebt.Appearance.ForeColor = Color.FromArgb(64, 80, 100)
            UltraLabel9.Appearance.ForeColor = Color.FromArgb(64, 80, 100)
        Else
            lblCombinedDebt.Appearance.ForeColor = SystemColors.GrayText
            UltraLabel9.Appearance.ForeColor = SystemColors.GrayText
        End If

        'Toggles the Checkboxes on the first Tab and any other reports inside none Control group (Panel)
        For Each varControl In Me.Controls.Item(0).Controls
            ' Only an UltraTabControl directly inside the first child control is searched.
            ' Checkboxes sitting directly on a tab page, or one level inside a Panel on it, are
            ' toggled; deeper nesting or other container types are left alone.
            If varControl.GetType Is GetType(Infragistics.Win.UltraWinTabControl.UltraTabControl) Then
                For Each varTabPage In varControl.Controls
                    If varTabPage.GetType Is GetType(Infragistics.Win.UltraWinTabControl.UltraTabPageControl) Then
                        For Each varPageCtrl In varTabPage.Controls
                            If varPageCtrl.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
                                Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor = varPageCtrl
                                If DoNotDisableList.Contains(chk.Name) = False Then
                                    ' The right side "chk.Enabled = False" is a Boolean
                                    ' comparison, so this assigns the negation. For example, an
                                    ' enabled box (True) compares to False, so Enabled becomes
                                    ' False.
                                    chk.Enabled = chk.Enabled = False
                                    ' Every toggled box is unchecked, so a report whose box is
                                    ' disabled cannot stay selected.
                                    chk.Checked = False
                                End If
                            ElseIf varPageCtrl.GetType Is GetType(Panel) Then
                                ' Only the Panel's direct children are examined, so a Panel nested
                                ' inside this Panel is not searched.
                                For Each varGrpControl In varPageCtrl.Controls
                                    If varGrpControl.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
                                        Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor = varGrpControl
                                        If DoNotDisableList.Contains(chk.Name) = False Then
                                            chk.Enabled = chk.Enabled = False
                                            chk.Checked = False
                                        End If
                                    End If
                                Next varGrpControl
                            End If
                        Next varPageCtrl
                    End If
                Next varTabPage
            Else

            End If

        Next
        ' This text is set to "Details" on every call, whichever direction the toggle goes.
        lblCollectionsDetail.Text = "Details"
        ' The button is inverted rather than set. It therefore stays in step with the checkboxes
        ' only while calls come in pairs.
        cmdMultiReport.Enabled = Not cmdMultiReport.Enabled


    End Sub

    ''' <summary>
    ''' Uses the same traversal as ToggleGroupReports but with a different exempt list. Only
    ''' lblCombinedDebt is recoloured here. Because both methods flip that same label colour,
    ''' calling one after the other swaps the marker each time.
    ''' </summary>
    Private Sub ToggleCommentRowReports()
        Dim DoNotDisableList As New ArrayList
        DoNotDisableList.Add("chkResidentBilling")
        DoNotDisableList.Add("chkResidentCollections")
        DoNotDisableList.Add("chkResidentCredits")

        'This Toggles Group Report Appearance by Changing the Color of the Combined Resident(Label) to the Color of a Disabled Checkbox if its already a disabled checkbox
        If lblCombinedDebt.Appearance.ForeColor = SystemColors.GrayText Then
            lblCombinedDebt.Appearance.ForeColor = Color.FromArgb(64, 80, 100)
        Else
            lblCombinedDebt.Appearance.ForeColor = SystemColors.GrayText
        End If

        'Toggles the Checkboxes on the first Tab and any other reports inside none Control group (Panel)
        For Each varControl In Me.Controls.Item(0).Controls
            If varControl.GetType Is GetType(Infragistics.Win.UltraWinTabControl.UltraTabControl) Then
                For Each varTabPage In varControl.Controls
                    If varTabPage.GetType Is GetType(Infragistics.Win.UltraWinTabControl.UltraTabPageControl) Then
                        For Each varPageCtrl In varTabPage.Controls
                            If varPageCtrl.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
                                Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor = varPageCtrl
                                If DoNotDisableList.Contains(chk.Name) = False Then
                                    ' Same negation as in ToggleGroupReports: the box's Enabled
                                    ' value is flipped.
                                    chk.Enabled = chk.Enabled = False
                                    chk.Checked = False
                                End If
                            ElseIf varPageCtrl.GetType Is GetType(Panel) Then
                                For Each varGrpControl In varPageCtrl.Controls
                                    If varGrpControl.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
                                        Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor = varGrpControl
                                        If DoNotDisableList.Contains(chk.Name) = False Then
                                            chk.Enabled = chk.Enabled = False
                                            chk.Checked = False
                                        End If
                                    End If
                                Next varGrpControl
                            End If
                        Next varPageCtrl
                    End If
                Next varTabPage
            Else

            End If

        Next

        ' Flips the multi-report button on each call, in the same way as ToggleGroupReports.
        cmdMultiReport.Enabled = Not cmdMultiReport.Enabled


    End Sub


#Region "Reports"
    ''' <summary>
    ''' An EntityID below 1 is treated as no fund selected: the user gets a message and nothing is
    ''' queried. The query takes billing transactions for the fund in the date range, limited to the
    ''' chosen bank accounts and tag value.
    ''' </summary>
    Private Sub RunBillingReport(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim GroupStr As String = String.Empty
        ' The group choices are read before the query, but they are applied only to the report
        ' object and not to the DBFind call.
        Dim GroupList As libLockdown.RestrictionList = GetGroupsFromPicker(clbGroups, GroupStr)
        Dim TList As New libLockdown.TransactionList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfBillingInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)

        Dim rpt As New rptBilling
        ' All three conditions must hold. Otherwise Restrictions and RestrictionOperator keep
        ' whatever defaults the report has.
        If GroupsEnabled AndAlso GroupList IsNot Nothing AndAlso GroupList.Count > 0 Then
            rpt.Restrictions = GroupList
            rpt.RestrictionOperator = _GroupOperation
        End If
        rpt.Transactions = TList
        rpt.Title = _Fund.DisplayName + " Res. Billing" + TagTitle()
        rpt.IsResidentOnlyReport = True
        ' SSNs show if either option is on, so enabling the location collection option alone also
        ' turns ShowSSN on.
        rpt.ShowSSN = libLockdown.Globals.GlobalSettings.UserOptions.ShowSSNOnReports Or libLockdown.Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport
        ' The subtitle is two lines: the period first, then the bank accounts.
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' Uses the same query, group handling and titles as RunBillingReport, but fills
    ''' rptBillingWithComments instead.
    ''' </summary>
    Private Sub RunBillingReportWithComments(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim GroupStr As String = String.Empty
        Dim GroupList As libLockdown.RestrictionList = GetGroupsFromPicker(clbGroups, GroupStr)
        Dim TList As New libLockdown.TransactionList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfBillingInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)

        Dim rpt As New rptBillingWithComments
        If GroupsEnabled AndAlso GroupList IsNot Nothing AndAlso GroupList.Count > 0 Then
            rpt.Restrictions = GroupList
            rpt.RestrictionOperator = _GroupOperation
        End If
        rpt.Transactions = TList
        rpt.Title = _Fund.DisplayName + " Res. Billing" + TagTitle()
        rpt.IsResidentOnlyReport = True
        rpt.ShowSSN = libLockdown.Globals.GlobalSettings.UserOptions.ShowSSNOnReports Or libLockdown.Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' Uses the same billing query as RunBillingReport, but applies no group restrictions and sets
    ''' IsResidentOnlyReport to False. ShowSSN here depends only on ShowSSNOnReports.
    ''' </summary>
    Private Sub RunAllBillingReport(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim TList As New libLockdown.TransactionList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfBillingInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)

        Dim rpt As New rptBilling
        rpt.Transactions = TList
        rpt.IsResidentOnlyReport = False
        rpt.Title = _Fund.DisplayName + " Billing" + TagTitle()
        rpt.ShowSSN = libLockdown.Globals.GlobalSettings.UserOptions.ShowSSNOnReports
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' Forwards with MoneyReceipts False and ResidentOnly left at its default of True.
    ''' </summary>
    Private Sub RunCollectionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Title As String, ByVal bDailySubtotals As Boolean)
        RunCollectionsReport(Destination, Title, bDailySubtotals, False)
    End Sub
    Private Sub RunCollectionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Title As String, ByVal bDailySubtotals As Boolean, ByVal MoneyReceipts As Boolean, Optional ByVal ResidentOnly As Boolean = True)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If
        Dim TList As New libLockdown.TransactionList
        Dim GroupStr As String = String.Empty
        Dim GroupList As libLockdown.RestrictionList = GetGroupsFromPicker(clbGroups, GroupStr)
        ' The tag value narrows collections here just as it does in the billing reports.
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        If MoneyReceipts Then
            ' Deposits go into the same TList with False as the first argument and without the tag
            ' value, so the tag choice does not narrow this deposit query.
            TList.DBFind(False, libLockdown.TransactionList.DBFindEnum.dbfDepositsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        End If

        Dim rpt As New rptCollections
        rpt.Transactions = TList
        rpt.MoneyReceipts = MoneyReceipts
        ' For example, fund "North", Title "Collections", no tag suffix and bDailySubtotals True
        ' give "North Collections Daily".
        rpt.Title = _Fund.DisplayName & " " & Title & TagTitle()
        If bDailySubtotals = True Then
            rpt.Title = rpt.Title & " Daily"
        End If
        If GroupsEnabled AndAlso GroupList IsNot Nothing AndAlso GroupList.Count > 0 Then
            rpt.Restrictions = GroupList
            rpt.RestrictionOperator = _GroupOperation
        End If

        rpt.Entity = _Fund
        rpt.IsResidentOnlyReport = ResidentOnly
        rpt.IsNetCollections = False
        rpt.ShowComments = libLockdown.Globals.GlobalSettings.UserOptions.ShowCommentCollections
        ' The "Resident Collection" wording is passed to the subtitle only while that checkbox is
        ' checked.
        If chkResidentCollections.Checked Then
            rpt.SubTitle = PeriodSubTitle("Resident Collection") & vbNewLine & BankAccountSubtitle()
        Else
            rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        End If
        rpt.bDailySubtotals = bDailySubtotals
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' Runs only the collections query, with no deposit query. The report is fixed as resident-only
    ''' with comments shown and MoneyReceipts False. The title always reads "Resident Collections",
    ''' with " Daily" added when subtotals are requested.
    ''' </summary>
    Private Sub RunCollectionsReportWithComments(ByVal Destination As modPrinting.ViewPrintEnum, ByVal bDailySubtotals As Boolean, ByVal ResidentOnly As Boolean)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If
        Dim TList As New libLockdown.TransactionList
        Dim GroupStr As String = String.Empty
        Dim GroupList As libLockdown.RestrictionList = GetGroupsFromPicker(clbGroups, GroupStr)
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)

        Dim rpt As New rptCollectionsWithComments
        rpt.Transactions = TList
        rpt.MoneyReceipts = False
        rpt.Title = _Fund.DisplayName + " Resident Collections" + TagTitle()
        If bDailySubtotals = True Then
            rpt.Title = rpt.Title + " Daily"
        End If
        If GroupsEnabled AndAlso GroupList IsNot Nothing AndAlso GroupList.Count > 0 Then
            rpt.Restrictions = GroupList
            rpt.RestrictionOperator = _GroupOperation
        End If

        rpt.Entity = _Fund
        rpt.IsResidentOnlyReport = True
        rpt.IsNetCollections = False
        rpt.ShowSSN = libLockdown.Globals.GlobalSettings.UserOptions.ShowSSNOnReports Or libLockdown.Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport
        rpt.ShowComments = True
        If chkResidentCollections.Checked = True Then
            ' These subtitles join period and bank account text with no line break between them,
            ' unlike RunCollectionsReport.
            rpt.SubTitle = PeriodSubTitle("Resident Collection") & BankAccountSubtitle()
        Else
            rpt.SubTitle = PeriodSubTitle() & BankAccountSubtitle()
        End If

        rpt.bDailySubtotals = bDailySubtotals
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' The collections found are reduced to the IDs of the entities they involve, through
    ''' BuildInvolvedEntityIDList. Those entities are then loaded into EntList so the report can
    ''' list each resident alongside the transactions. No group restrictions are applied.
    ''' </summary>
    Private Sub RunCollectionsSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim TList As New libLockdown.TransactionList
        Dim EntList As New libLockdown.FinancialEntityList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        EntList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityIDList, TList.BuildInvolvedEntityIDList)

        Dim rpt As New rptCollectionsSummary
        rpt.Residents = EntList

        rpt.Transactions = TList
        rpt.Title = "Resident Collections Summary"
        ' The subtitle has three lines: the period, the bank accounts followed by " for " and the
        ' fund name, and the tag title.
        rpt.SubTitle = PeriodSubTitle() & vbCrLf & BankAccountSubtitle() & " for " & _Fund.Name & vbCrLf & TagTitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' Uses the same two-step lookup as RunCollectionsSummaryReport (collections, then the entities
    ''' they involve), but feeds rptCollectionsSummaryBills.
    ''' </summary>
    Private Sub RunCollectionsSummaryBillsReport(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        Dim TList As New libLockdown.TransactionList
        Dim EntList As New libLockdown.FinancialEntityList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts, cmbTags.SelectedItem.DataValue)
        EntList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityIDList, TList.BuildInvolvedEntityIDList)

        Dim rpt As New rptCollectionsSummaryBills
        rpt.Residents = EntList

        rpt.Transactions = TList
        rpt.Title = "Resident Collections Summary With Bills"
        rpt.SubTitle = PeriodSubTitle() & vbCrLf & BankAccountSubtitle() & " for " & _Fund.Name & vbCrLf & TagTitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' No tag value is passed to DBFind and the title has no tag suffix, so the tag selection has
    ''' no effect on this report.
    ''' </summary>
    Private Sub RunCollectionsByFundReport(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If
        Dim TList As New libLockdown.TransactionList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfCollectionsInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        Dim rpt As New rptCollectionsByFund
        rpt.Transactions = TList
        rpt.Title = _Fund.DisplayName & " Resident Debt Collection"
        rpt.Entity = _Fund
        rpt.SubTitle = PeriodSubTitle() & BankAccountSubtitle()
        ShowReport(Destination, rpt, "", 1)
    End Sub

    ''' <summary>
    ''' Uses the resident debt billing find mode and the same rptCollectionsByFund class.
    ''' ResidentDebtBilling is set True to tell the report which kind of data it holds. As in
    ''' RunCollectionsByFundReport, the tag selection is not passed.
    ''' </summary>
    Private Sub RunResidentDebitBilling(ByVal Destination As modPrinting.ViewPrintEnum)
        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If
        Dim TList As New libLockdown.TransactionList
        TList.DBFind(True, libLockdown.TransactionList.DBFindEnum.dbfResidentDebtBillingInPeriod, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, _BankAccounts)
        Dim rpt As New rptCollectionsByFund
        rpt.Transactions = TList
        rpt.Title = _Fund.DisplayName & " Resident Debt Billing"
        rpt.Entity = _Fund
        rpt.SubTitle = PeriodSubTitle() & vbNewLine & BankAccountSubtitle()
        rpt.ResidentDebtBilling = True
        ShowReport(Destination, rpt, "", 1)
    End Sub

#End Region

End Class
