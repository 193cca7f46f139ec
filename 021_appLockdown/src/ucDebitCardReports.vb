' Lets a user pick a date range, time bounds and an optional card-number range, then runs each
' checked debit card report to view or print. Start must run first: it may reveal the work release
' checkboxes, sets both dates to today and fills the quick-date combo while _bLoading holds off
' the date handlers. Picking a quick date computes new start and end dates in QuickDateApply, and
' _bSettingQuickDate stops those writes from clearing the combo. Editing a date by hand resets the
' combo to its blank entry. RunReports joins each date with its time box and passes the same
' bounds to every selected report.
Imports libLockdown
Imports libLockdown.Globals

Public Class ucDebitCardReports
    '----------
    ' PURPOSE: Handles running any debit card reports selected
    '----------
    Private Enum QuickDates
        Unspecified = 0
        Today = 1
        WeekToDate = 2
        LastWeek = 3
        MonthToDate = 4
        LastMonth = 5
        YearToDate = 6
        Last4FullWeeks = 7
    End Enum

    ''' <summary>
    ''' True only while QuickDateApply writes the pickers, so the ValueChanged handlers leave the
    ''' combo selection alone.
    ''' </summary>
    Private _bSettingQuickDate As Boolean = False
    Private _bLoading As Boolean = False

    Public Sub Start()
        _bLoading = True
        ' Both work release boxes stay hidden unless all three conditions hold, and RunReports
        ' checks Visible, so hidden boxes never run a report.
        If GlobalSettings.UserOptions.DebitCardLibrary() = 0 AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.WorkRelease) AndAlso GlobalSettings.UserOptions.DebitWorkReleaseEnabled Then
            chkWRDebitCardLoads.Visible = True
            chkWRDebitCardUnloads.Visible = True
        End If
        dtStartDate.Value = Today.Date
        dtEndDate.Value = Today.Date
        ' Filling the combo sets index 1, which fires SelectionChanged and applies Today while
        ' _bLoading is still true.
        DisplayQuickDates()
        _bLoading = False
    End Sub

    Private Sub DisplayQuickDates()
        cmbQuickDates.Items.Clear()

        Dim itmAdd As New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = " "
        itmAdd.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Today"
        itmAdd.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Week To Date"
        itmAdd.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Month To Date"
        itmAdd.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Year To Date"
        itmAdd.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Last Week"
        itmAdd.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Last Month"
        itmAdd.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(itmAdd)

        itmAdd = New Infragistics.Win.ValueListItem
        itmAdd.DisplayText = "Last 4 Full Weeks"
        itmAdd.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(itmAdd)

        ' Index 0 is the blank Unspecified entry, so index 1 is Today.
        cmbQuickDates.SelectedIndex = 1         'Today, after nothing
    End Sub

    ''' <summary>
    ''' Trims the text and keeps its last six characters when it has at least six, so " 1234567 "
    ''' gives "234567". Shorter text comes back trimmed but otherwise whole.
    ''' </summary>
    Private Function GetSixDigitCCNum(ByVal CCNum As String) As String
        'Not sure if we always want to chop it, but it broke the reports
        'so adding the six-digit function here
        GetSixDigitCCNum = Trim(CCNum)
        If GetSixDigitCCNum.Length >= 6 Then
            GetSixDigitCCNum = GetSixDigitCCNum.Substring(GetSixDigitCCNum.Length - 6)
        End If
    End Function

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Assumes the parent form is a Form1 and closes this screen through its DisplayStack.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' These defaults cover every card number up to six digits when a range field is left
        ' blank.
        Dim lCCNumFrom As Integer = 0
        Dim lCCNumTo As Integer = 999999
        ' The picker's date, as short-date text, is joined with the time text and parsed again, so
        ' a start date with "08:00" becomes that day at 08:00.
        Dim dtFromRaw As Date = CDate(CDate(dtStartDate.Value).ToShortDateString + " " + tmFrom.Text.Trim)
        Dim dtToRaw As Date = CDate(CDate(dtEndDate.Value).ToShortDateString + " " + tmTo.Text.Trim)

        'If FROM range is greater than TO range, it just ruins the report.
        If edtCCRangeFrom.Value > edtCCRangeTo.Value And edtCCRangeTo.Text <> "" And edtCCRangeFrom.Text <> "" Then
            MsgBox("CC# 'FROM' range value must be less than or equal to CC# 'TO' range value.")
        Else
            Dim fw As New frmWait
            ' The wait form closes in Finally, whether the reports finish or fail.
            Try
                fw.Message = "Preparing Reports"
                fw.Show()
                fw.Refresh()

                If edtCCRangeTo.Text <> "" Then lCCNumTo = edtCCRangeTo.Value
                If edtCCRangeFrom.Text <> "" Then lCCNumFrom = edtCCRangeFrom.Value

                ' Reports run one after another with identical arguments. An exception skips any
                ' that remain and shows the message box.
                If chkDebitCardReleases.Checked Then DebitCardReleaseReport(Destination, dtFromRaw, dtToRaw, lCCNumFrom, lCCNumTo)
                If chkVoidedDebitCards.Checked Then VoidedDebitCardReport(Destination, dtFromRaw, dtToRaw, lCCNumFrom, lCCNumTo)
                If chkWRDebitCardLoads.Visible = True AndAlso chkWRDebitCardLoads.Checked = True Then WorkReleaseDebitCardLoadReport(Destination, dtFromRaw, dtToRaw, lCCNumFrom, lCCNumTo)
                If chkWRDebitCardUnloads.Visible = True AndAlso chkWRDebitCardUnloads.Checked = True Then WorkReleaseDebitCardUnloadReport(Destination, dtFromRaw, dtToRaw, lCCNumFrom, lCCNumTo)
            Catch ex As Exception
                MsgBox("There was an error viewing the report.  Please ensure that you have access to the internet.  Error Message: " & ex.Message, MsgBoxStyle.Information, "Cannot View Reports")
            Finally
                fw.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both combo events call QuickDateApply. A second run for the same item computes the same
    ''' dates.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub


    Private Sub cmbQuickDates_SelectionChanged(sender As Object, e As EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub

    Private Sub QuickDateApply()
        ' The blank entry leaves the current dates unchanged.
        If cmbQuickDates.SelectedIndex > 0 Then
            _bSettingQuickDate = True

            Dim dtStart As Date = dtStartDate.Value
            Dim dtEnd As Date = dtEndDate.Value

            Select Case CType(cmbQuickDates.SelectedItem.DataValue, QuickDates)
                Case QuickDates.Today
                    dtStart = Today
                    dtEnd = Today
                Case QuickDates.WeekToDate
                    ' DayOfWeek counts Sunday as 0, so weeks start on Sunday. On a Wednesday (3)
                    ' this goes back three days.
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dtEnd = Today
                Case QuickDates.LastWeek
                    ' Goes back DayOfWeek + 7 days to the previous Sunday and ends six days later
                    ' on Saturday. For Wednesday the 17th, that is the 7th through the 13th.
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    dtEnd = dtStart.Add(New TimeSpan(6, 0, 0, 0))
                Case QuickDates.MonthToDate
                    dtStart = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    dtEnd = Today
                Case QuickDates.LastMonth
                    ' January wraps to December of the previous year.
                    If Today.Month = 1 Then
                        dtStart = New Date(Today.Year - 1, 12, 1)
                    Else
                        dtStart = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    ' The day before the first of this month is the last day of last month, such
                    ' as 28 or 29 February when today is in March.
                    dtEnd = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))
                Case QuickDates.YearToDate
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    dtEnd = Today
                Case QuickDates.Last4FullWeeks
                    ' dtEnd starts as this week's Sunday and dtStart is 28 days earlier.
                    ' TimeSpan(1, 0, 0) is one hour, so dtEnd becomes 23:00 on the Saturday
                    ' before.
                    dtEnd = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dtStart = dtEnd.Subtract(New TimeSpan(28, 0, 0, 0)) 'minus 4 weeks
                    dtEnd = dtEnd.Subtract(New TimeSpan(1, 0, 0))
            End Select

            ' Assigned under the flag so the ValueChanged handlers keep the chosen quick date.
            dtStartDate.Value = dtStart
            dtEndDate.Value = dtEnd
            _bSettingQuickDate = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing a range field zeroes its Value. RunReports still tests Text, so a blank field still
    ''' means the default bound.
    ''' </summary>
    Private Sub BlankCCFields(sender As Object, e As EventArgs) Handles edtCCRangeFrom.TextChanged, edtCCRangeTo.TextChanged
        If CType(sender, ucIntegerEdit).Text = "" Then
            CType(sender, ucIntegerEdit).Value = 0
        End If
    End Sub

    Private Sub dtStartDate_ValueChanged(sender As Object, e As EventArgs) Handles dtStartDate.ValueChanged
        ' A hand-edited date resets the combo to blank, which makes QuickDateApply do nothing. The
        ' guard skips this during Start, during quick-date writes, and while the combo is empty.
        If Not _bLoading AndAlso Not _bSettingQuickDate AndAlso cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then
            cmbQuickDates.SelectedIndex = 0
        End If
    End Sub

    Private Sub dtEndDate_ValueChanged(sender As Object, e As EventArgs) Handles dtEndDate.ValueChanged
        ' Same reset rule as the start date, applied to the end date.
        If Not _bLoading AndAlso Not _bSettingQuickDate AndAlso cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then
            cmbQuickDates.SelectedIndex = 0
        End If
    End Sub
End Class
