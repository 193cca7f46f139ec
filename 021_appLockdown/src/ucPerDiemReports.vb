' Lets the user pick an active customer, a date range and which per-diem reports to produce, then
' views or prints them. Start must run once after construction; it fills both combos while
' _bLoading keeps the date handlers quiet. Choosing a quick date writes both pickers, and
' _bSettingQuickDate stops those writes from clearing the choice; editing a date by hand resets
' the combo to its blank item. RunReports reads the chosen customer's detail record and runs one
' report per checked box behind a wait form.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

Public Class ucPerDiemReports

    ''' <summary>
    ''' Filled by DisplayCustomers; each combo item's DataValue points at one of these entities.
    ''' </summary>
    Private _Customers As New FinancialEntityList
    ''' <summary>
    ''' True only while QuickDateApply writes the pickers, so the ValueChanged handlers leave the
    ''' preset alone.
    ''' </summary>
    Private _bSettingQuickDate As Boolean = False
    ''' <summary>
    ''' Keeps Start's initial date writes from resetting the quick-date combo.
    ''' </summary>
    Private _bLoading As Boolean = False


    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Start()
        _bLoading = True
        dtStartDate.Value = Today.Date
        dtEndDate.Value = Today.Date

        If GlobalSettings.UserOptions.RemoveSSNDoBFromPerDiemReport Then
            chkBillingDetails.Text = "Billing at Daily Rate Details (DOC#)"
        End If

        DisplayCustomers()
        DisplayQuickDates()
        _bLoading = False
    End Sub

    Private Sub DisplayCustomers()
        Dim vli As ValueListItem
        cmbCustomers.Items.Clear()

        ' Loads every customer-group entity, then sorts the view by name so the combo is
        ' alphabetical; inactive ones are skipped below.
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        _Customers.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each pCustomer As FinancialEntity In _Customers
            If pCustomer.IsActive = True Then
                vli = New ValueListItem
                vli.DisplayText = pCustomer.Name
                vli.DataValue = pCustomer
                cmbCustomers.Items.Add(vli)
            End If
        Next

        ' With no active customers nothing is selected, and RunReports then returns without
        ' running anything.
        If cmbCustomers.Items.Count > 0 Then
            cmbCustomers.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Unspecified is 0 and backs the blank first item, which QuickDateApply treats as no preset.
    ''' </summary>
    Private Enum QuickDates
        Unspecified
        Today
        WeekToDate
        LastWeek
        MonthToDate
        LastMonth
        YearToDate
        Last4FullWeeks
    End Enum

    ''' <summary>
    ''' Item order differs from enum order, which is harmless because each item carries its enum
    ''' value as DataValue.
    ''' </summary>
    Private Sub DisplayQuickDates()
        Dim vli As ValueListItem
        cmbQuickDates.Items.Clear()

        vli = New ValueListItem
        vli.DisplayText = " "
        vli.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(vli)


        vli = New ValueListItem
        vli.DisplayText = "Today"
        vli.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Week To Date"
        vli.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Month To Date"
        vli.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Year To Date"
        vli.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Last Week"
        vli.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Last Month"
        vli.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Last 4 Full Weeks"
        vli.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(vli)

        ' Index 1 is "Today"; selecting it fires SelectionChanged and so QuickDateApply.
        cmbQuickDates.SelectedIndex = 1
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Closing goes through the parent Form1's display stack, so this control must be hosted on
        ' that form.
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        Dim StartDate As Date
        Dim EndDate As Date
        Dim customerData As FinancialEntity
        Dim customerDetails As CustomerDetail
        Dim lEntityID As Integer = 0

        ' Both dates are rebuilt from their date part at midnight, so any time of day in the
        ' pickers is dropped.
        StartDate = (CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        EndDate = (CDate(dtEndDate.Value).ToShortDateString & " 12:00:00 AM")

        Dim nWait As New frmWait
        nWait.Message = "Preparing Reports"
        nWait.Show()
        nWait.Refresh()
        Try

            ' Returning here still closes the wait form through Finally.
            If cmbCustomers.SelectedItem Is Nothing Then Return
            customerData = CType(cmbCustomers.SelectedItem.DataValue, FinancialEntity)

            customerDetails = customerData.GetCustomerDetail
            lEntityID = CInt(customerData.EntityID)

            ' Each checked box runs its own report, so one click can produce several; only the
            ' daily population report gets no per-diem rate.
            If chkBilling.Checked = True Then
                RunPerDiemResidentReport(Destination, customerData, customerDetails.PerDiemRate, StartDate, EndDate)
            End If

            If chkBillingDetails.Checked = True Then
                RunPerDiemResidentReportDetails(Destination, customerData, customerDetails.PerDiemRate, StartDate, EndDate, False)
            End If

            If chkBillingDetailsFedId.Checked = True Then
                RunPerDiemResidentReportDetails(Destination, customerData, customerDetails.PerDiemRate, StartDate, EndDate, True)
            End If

            If chkDailyPopulation.Checked = True Then
                RunPerDiemDailyResidentReport(Destination, customerData, StartDate, EndDate)
            End If
        Finally
            nWait.Close()
        End Try
    End Sub


    Private Sub cmbQuickDates_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub

    Private Sub cmbQuickDates_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub

    Private Sub QuickDateApply()
        Dim dateStart As Date
        Dim dateEnd As Date

        ' Index 0 is the blank item, so the reset done by the date handlers does not re-run this.
        If cmbQuickDates.SelectedIndex <= 0 Then Return

        _bSettingQuickDate = True
        dateStart = CDate(dtStartDate.Value)
        dateEnd = CDate(dtEndDate.Value)

        Select Case CType(CInt(cmbQuickDates.SelectedItem.DataValue), QuickDates)
            Case QuickDates.Today
                dateStart = Today()
                dateEnd = Today()

            Case QuickDates.WeekToDate
                ' DayOfWeek counts Sunday as 0, so on a Wednesday (3) the start is three days
                ' back, this week's Sunday.
                dateStart = Today.Subtract(New TimeSpan(CInt(Today.DayOfWeek), 0, 0, 0))
                dateEnd = Today()

            Case QuickDates.LastWeek
                ' On a Wednesday this goes back 3 + 7 = 10 days to the previous Sunday; six days
                ' later is that week's Saturday.
                dateStart = Today.Subtract(New TimeSpan(CInt(Today.DayOfWeek) + 7, 0, 0, 0))
                dateEnd = dateStart.Add(New TimeSpan(6, 0, 0, 0))

            Case QuickDates.MonthToDate
                ' On the 15th this subtracts 14 days, giving the 1st.
                dateStart = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                dateEnd = Today()

            Case QuickDates.LastMonth
                ' January wraps to December of the prior year.
                If Today.Month = 1 Then
                    dateStart = New Date(Today.Year - 1, 12, 1)
                Else
                    dateStart = New Date(Today.Year, Today.Month - 1, 1)
                End If
                ' The day before this month's 1st is last month's final day, e.g. in March the end
                ' of February, leap years included.
                dateEnd = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))

            Case QuickDates.YearToDate
                dateStart = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                dateEnd = Today()

            Case QuickDates.Last4FullWeeks
                ' The end starts as this week's Sunday; the start is 28 days earlier, the Sunday
                ' four weeks back.
                dateEnd = Today.Subtract(New TimeSpan(CInt(Today.DayOfWeek), 0, 0, 0))
                dateStart = dateEnd.Subtract(New TimeSpan(28, 0, 0, 0))
                ' This TimeSpan is one hour, so the end becomes 11 PM on the preceding Saturday;
                ' RunReports keeps only its date, giving four Sunday-to-Saturday weeks.
                dateEnd = dateEnd.Subtract(New TimeSpan(1, 0, 0))

        End Select

        dtStartDate.Value = dateStart
        dtEndDate.Value = dateEnd

        _bSettingQuickDate = False
    End Sub

    ''' <summary>
    ''' A manual change to either date clears the preset so the combo no longer names a range the
    ''' dates don't match.
    ''' </summary>
    Private Sub dtStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged
        If _bLoading Then Return
        If _bSettingQuickDate Then Return

        If cmbQuickDates.Items.Count > 0 Then
            If cmbQuickDates.SelectedIndex > 0 Then
                cmbQuickDates.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub dtEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged
        If _bLoading Then Return
        If _bSettingQuickDate Then Return

        If cmbQuickDates.Items.Count > 0 Then
            If cmbQuickDates.SelectedIndex > 0 Then
                cmbQuickDates.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
