' Sets up the resident balance printing control and keeps its date range and option lists in step
' with the global user options. The constructor fills the resident-list combo and hides SSN
' grouping when SSN is not tracked. Start is called separately afterwards: it shows or hides
' report options, seeds the date pickers, and loads the quick-date, manual restriction, group and
' bank account lists. A quick-date choice computes a range and writes it into the main start and
' end pickers, while UpdateDates copies a given range into every report-specific picker. State
' shared across calls includes _bLoading, _bSettingQuickDate, _DebtLetterMode and _BankAccount.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports libLockdown
Imports clDatabase
Imports libDebitCards.Requests
Imports libDebitCards

Partial Public Class ucResBalancePrinting
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Only the resident-list combo and the SSN grouping checkbox are prepared here; everything
    ''' that needs loaded data or most other options waits for Start.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        DisplayResidentListTypes()

        ToolTip.SetToolTip(chkDuplicateName, "Lastname, Firstname")

        ' When SSN tracking is off, the SSN duplicate check is unchecked as well as hidden, so a
        ' checked value cannot linger out of sight.
        If GlobalSettings.UserOptions.ResidentSSNTracked = False Then
            ToolTip.SetToolTip(chkDuplicateSSN, "SSN Tracking must be enabled to group by this field.")
            chkDuplicateSSN.Checked = False
            chkDuplicateSSN.Visible = False
        End If

    End Sub

    Private Log4NetLog As LogWrapper = New LogWrapper(Me.GetType)

    Dim _GroupBoxEnabled As Boolean = False

    Dim _Restrictions As New RestrictionList

    ''' <summary>
    ''' Sort clauses returned by GetFilterString; the housing order walks the four location levels
    ''' before falling back to last and first name.
    ''' </summary>
    Dim IDFilter As String = "SSNPrefix ASC, SSN ASC"
    Dim NameFilter As String = "LastName ASC, FirstName ASC"
    Dim HousingFilter As String = "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC"

    Dim _GroupOperation As clDatabase.SearchParameterGroup.LogicalOperationEnum = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation

    ''' <summary>
    ''' Default letter mode; Start may switch it to MissedPayment or reset it to Second.
    ''' </summary>
    Dim _DebtLetterMode As FinancialEntity.DebtLetterTypes = FinancialEntity.DebtLetterTypes.Second
    Dim _ResidentIDMode As FinancialEntity.ResidentIDTypes = FinancialEntity.ResidentIDTypes.ResidentIDString

    Dim _ShowMergedMode As Boolean = True

    Dim _bSettingQuickDate As Boolean = False

    ''' <summary>
    ''' Stays True for the whole of Start, including any handlers that run synchronously while Start
    ''' assigns control values.
    ''' </summary>
    Private _bLoading As Boolean = False

    Dim _AbandonedAccountForfeituresBookingIDSelected As Boolean = False

    ''' <summary>
    ''' Maps a sort choice to a sort clause: 0 sorts by SSN prefix and number, 1 by name, 2 by
    ''' housing then name, and any other value yields an empty string.
    ''' </summary>
    Private Function GetFilterString(ByVal Sort As Integer) As String

        If Sort = 0 Then
            Return IDFilter
        ElseIf Sort = 1 Then
            Return NameFilter
        ElseIf Sort = 2 Then
            Return HousingFilter
        Else
            Return String.Empty
        End If

    End Function

    Public Sub Start()

        _bLoading = True
        ' Debt letters need a configured header; the mode label appears only when letter 2, letter
        ' 3 or payment plans is also enabled.
        If GlobalSettings.UserOptions.DebtLetterHeader.Length > 0 AndAlso (GlobalSettings.UserOptions.DebtLetter2Enabled OrElse _
                                                                                     GlobalSettings.UserOptions.DebtLetter3Enabled OrElse GlobalSettings.UserOptions.PaymentPlansEnabled) Then

            lblDebtLetterMode.Visible = True
            chkDebtLetters.Visible = True

            ' With payment plans but no second letter the mode becomes MissedPayment; otherwise
            ' the label reads 2nd Letter and _DebtLetterMode keeps its current value, which is
            ' Second on a fresh control.
            If Not GlobalSettings.UserOptions.DebtLetter2Enabled AndAlso GlobalSettings.UserOptions.PaymentPlansEnabled Then
                _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
                lblDebtLetterMode.Text = "Missed Payment"
            Else
                lblDebtLetterMode.Text = "2nd Letter"
            End If

        Else

            ' Without the follow-up features the checkbox still shows whenever a header exists,
            ' and the mode is reset to Second while the hidden label holds 1st Letter.
            If GlobalSettings.UserOptions.DebtLetterHeader.Length > 0 Then
                chkDebtLetters.Visible = True
            Else
                chkDebtLetters.Visible = False
            End If

            lblDebtLetterMode.Visible = False
            lblDebtLetterMode.Text = "1st Letter"
            _DebtLetterMode = FinancialEntity.DebtLetterTypes.Second

        End If

        If GlobalSettings.UserOptions.ResidentPrivilegeTracked Then
            chkResidentLevels.Visible = True
        Else
            chkResidentLevels.Visible = False
        End If

        If GlobalSettings.UserOptions.RequireBookingID Then
            chkBookingIDChanges.Visible = True
            dtBookingIDStart.Visible = True
            dtBookingIDEnd.Visible = True
            lblBookingIDTo.Visible = True
        Else
            chkBookingIDChanges.Visible = False
            dtBookingIDStart.Visible = False
            dtBookingIDEnd.Visible = False
            lblBookingIDTo.Visible = False
        End If

        chkMassPhonePinReport.Visible = GlobalSettings.UserOptions.PhoneInterfaceEnabled

        If GlobalSettings.UserOptions.TripOrSDCEnabled Then
            chkResidentsWithoutSSNorAddress.Visible = True
            chkAllTRIPDebts.Visible = True
        Else
            chkResidentsWithoutSSNorAddress.Visible = False
            chkAllTRIPDebts.Visible = False
        End If

        ' The main range defaults to the last 14 days, but UpdateDates receives today for both
        ' ends, so every report picker starts on today alone.
        dtStartDate.Value = Today.Subtract(New TimeSpan(14, 0, 0, 0))
        dtEndDate.Value = Today

        UpdateDates(Today, Today)

        ' DisplayQuickDates ends by selecting index 1, All Dates. If that selection raises
        ' SelectionChanged, QuickDateApply rewrites the main pickers to run from 1/1/1990 through
        ' today.
        DisplayQuickDates()
        DisplayManualResidentRestrictions()

        ' Fills the shared _Restrictions list with every restriction. This is separate from the
        ' active manual-assign list that cmbManualRestrictions shows.
        _Restrictions.dbfind(RestrictionList.DBFindEnum.All, 0)

        LoadGroupsPicker(clbGroups)

        LoadBankAccounts()

        ' A configured indigent restriction hides the indigent date picker.
        If GlobalSettings.UserOptions.IndigentRestrictionID > 0 Then picIndigentDate.Visible = False

        ' The sensitive-ID option appears only when a sensitive restriction ID is configured.
        chkSensitiveSearchIDs.Visible = GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID > 0

        UpdateDisplay()

        _bLoading = False

    End Sub

    Private Sub LoadBankAccounts()

        Dim BankAccounts As New BankAccountList
        Call BankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True

        ' Sorting before the loop makes the combo order follow the account names, and the counter
        ' i follows that same order.
        BankAccounts.ActivateFilter(, "BankAccountName ASC")

        Dim tmpBA As BankAccount
        Dim i As Int64
        For Each tmpBA In BankAccounts

            Dim gr As New Infragistics.Win.ValueListItem
            gr.DisplayText = tmpBA.AccountName
            gr.DataValue = tmpBA

            cmbBankAccount.Items.Add(gr)

            ' The account matching the cash drawer is preselected; if no account matches, the
            ' combo is left with nothing selected.
            If GlobalSettings.CashDrawer.BankAccountID = tmpBA.BankAccountID Then
                cmbBankAccount.SelectedIndex = i
            End If

            i += 1

        Next

    End Sub

    Private Sub cmbBankAccount_SelectionChanged(sender As Object, e As EventArgs) Handles cmbBankAccount.SelectionChanged

        Try
            ' Value is the selected item's DataValue, which is the BankAccount object that
            ' LoadBankAccounts stored. Any failure is logged and the global database transaction
            ' is rolled back.
            _BankAccount = cmbBankAccount.Value

        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.[Error], Log4NetLog)
            Globals.GlobalSettings.Database.RollbackTransaction()
        End Try

    End Sub

    ''' <summary>
    ''' Copies one range into every report-specific picker. Range pairs get both ends, while the
    ''' single-date pickers get EndDate only: balance end, indigent date, historic balances and
    ''' forfeiture cutoff.
    ''' </summary>
    Public Sub UpdateDates(ByVal StartDate As Date, ByVal EndDate As Date)

        dtBalanceEnd.Value = EndDate
        dtIndigentDate.Value = EndDate

        dtScheduledStart.Value = StartDate
        dtScheduledEnd.Value = EndDate

        dtReleaseStart.Value = StartDate
        dtReleaseEnd.Value = EndDate

        dtAvgBalanceStart.Value = StartDate
        dtAvgBalanceEnd.Value = EndDate

        dtBalancesHistoric.Value = EndDate

        dtWorkStart.Value = StartDate
        dtWorkEnd.Value = EndDate

        dtUnpaidStart.Value = StartDate
        dtUnpaidEnd.Value = EndDate

        dtBookingIDStart.Value = StartDate
        dtBookingIDEnd.Value = EndDate

        dtOldResidentDebtStart.Value = StartDate
        dtOldResidentDebtEnd.Value = EndDate

        dtDetailListStart.Value = StartDate
        dtDetailListEnd.Value = EndDate

        dtRestrictionAssignsStart.Value = StartDate
        dtRestrictionAssignsEnd.Value = EndDate

        dtResidentEmailChoicesStart.Value = StartDate
        dtResidentEmailChoicesEnd.Value = EndDate

        dtAccountForfeitureCutoff.Value = EndDate

    End Sub

    ''' <summary>
    ''' Item order matters: index 0 is the blank Unspecified entry that QuickDateApply ignores, and
    ''' index 1 is All Dates, which is selected at the end.
    ''' </summary>
    Private Sub DisplayQuickDates()

        cmbQuickDates.Items.Clear()

        Dim gr As New Infragistics.Win.ValueListItem
        gr.DisplayText = " "
        gr.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "All Dates"
        gr.DataValue = QuickDates.AllDates
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Today"
        gr.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(gr)


        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Week To Date"
        gr.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Month To Date"
        gr.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Year To Date"
        gr.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Last Week"
        gr.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Last Month"
        gr.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Last 4 Full Weeks"
        gr.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(gr)

        cmbQuickDates.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Both the committed and the changed events call QuickDateApply, so one pick may run it twice.
    ''' Each run recomputes the same range from today, so the result does not change.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub

    Private Sub cmbQuickDates_SelectionChanged(sender As Object, e As EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub

    Private Sub QuickDateApply()

        ' Index 0, the blank entry, and -1, meaning nothing is selected, both leave the pickers as
        ' they are.
        If cmbQuickDates.SelectedIndex > 0 Then

            ' This flag is True only while the two picker writes below take place.
            _bSettingQuickDate = True

            ' Starting from the current values means a choice with no Case below writes the
            ' pickers back unchanged.
            Dim StartDate As Date = dtStartDate.Value
            Dim EndDate As Date = dtEndDate.Value

            Select Case cmbQuickDates.SelectedItem.DataValue

                Case QuickDates.Today
                    StartDate = Today
                    EndDate = Today

                Case QuickDates.WeekToDate
                    ' DayOfWeek counts from Sunday as 0, so on a Wednesday (3) this subtracts 3
                    ' days, reaching the Sunday that began the week.
                    StartDate = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    EndDate = Today

                Case QuickDates.LastWeek
                    ' On a Wednesday this subtracts 10 days to reach the previous week's Sunday,
                    ' and EndDate falls six days later, on that Saturday.
                    StartDate = Today.Subtract(New TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    EndDate = StartDate.Add(New TimeSpan(6, 0, 0, 0))

                Case QuickDates.MonthToDate
                    ' On the 17th this subtracts 16 days, landing on the 1st.
                    StartDate = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    EndDate = Today

                Case QuickDates.LastMonth
                    ' January needs December of the prior year, since Month - 1 would be 0.
                    ' EndDate is the day before the 1st of this month, so in month 3 the range
                    ' runs from the 1st of month 2 to its last day.
                    If Today.Month = 1 Then
                        StartDate = New Date(Today.Year - 1, 12, 1)
                    Else
                        StartDate = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    EndDate = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))

                Case QuickDates.YearToDate
                    StartDate = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    EndDate = Today

                Case QuickDates.Last4FullWeeks
                    ' EndDate first becomes this week's Sunday and StartDate the Sunday 28 days
                    ' earlier. The three-argument TimeSpan means hours, minutes and seconds, so
                    ' the last step subtracts one hour, leaving EndDate at 23:00 on the Saturday
                    ' before.
                    EndDate = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    StartDate = EndDate.Subtract(New TimeSpan(28, 0, 0, 0))
                    EndDate = EndDate.Subtract(New TimeSpan(1, 0, 0))

                Case QuickDates.AllDates
                    EndDate = Today
                    ' CDate parses with the current culture; 1/1/1990 reads the same in
                    ' month-first and day-first order.
                    StartDate = CDate("1/1/1990")

            End Select

            dtStartDate.Value = StartDate
            dtEndDate.Value = EndDate

            _bSettingQuickDate = False

        End If

    End Sub

    Private Sub DisplayResidentListTypes()

        cmbListType.Clear()

        Dim gr As Infragistics.Win.ValueListItem
        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "All Residents"
        gr.DataValue = ResidentListType.AllResidents
        cmbListType.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Current Residents"
        gr.DataValue = ResidentListType.CurrentResidents
        cmbListType.Items.Add(gr)

        gr = New Infragistics.Win.ValueListItem
        gr.DisplayText = "Former Residents"
        gr.DataValue = ResidentListType.FormerResidents
        cmbListType.Items.Add(gr)

        ' Index 1, Current Residents, is the default; the order in which items are added fixes
        ' that index.
        cmbListType.SelectedIndex = 1

    End Sub

    Private Sub DisplayManualResidentRestrictions()

        cmbManualRestrictions.Clear()

        Dim RestrictionList As New RestrictionList
        ' Only active restrictions that can be assigned by hand are listed, and each item carries
        ' its Restriction object as its DataValue.
        RestrictionList.dbfind(RestrictionList.DBFindEnum.AllActiveManualAssign, 0)

        Dim TblRestriction As Restriction
        For Each TblRestriction In RestrictionList
            Dim gr As Infragistics.Win.ValueListItem
            gr = New Infragistics.Win.ValueListItem
            gr.DisplayText = TblRestriction.Name
            gr.DataValue = TblRestriction
            cmbManualRestrictions.Items.Add(gr)
        Next

        ' A site with no manual restrictions leaves the list empty and nothing chosen.
        If cmbManualRestrictions.Items.Count > 0 Then cmbManualRestrictions.SelectedIndex = 0

    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click


        ' The control must sit on appLockdown.Form1, because CType throws for any other parent
        ' form. That form's DisplayStack is asked to close this screen.
        CType(Me.ParentForm, appLockdown.Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

End Class
