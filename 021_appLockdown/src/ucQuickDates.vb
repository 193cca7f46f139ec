' Lets the user pick a start and end date, either directly in two date pickers or by choosing a
' named preset range from a combo, and exposes the chosen range to its host. Load fills the combo
' and applies the default preset. Choosing a preset computes both dates and writes them into the
' pickers. Two flags shared by the handlers stop those programmatic writes from counting as manual
' edits, while a real manual edit sets the combo back to its blank entry.
Imports Infragistics.Win.UltraWinSchedule.CalendarCombo
Imports Infragistics.Win
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ucQuickDates
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public ReadOnly Property StartDate() As Date
        Get
            Return dtStartDate.Value
        End Get
    End Property
    Public ReadOnly Property EndDate() As Date
        Get
            ' Unlike StartDate, the end picker's value is passed through MaxDayDate rather than
            ' returned as it is.
            Return MaxDayDate(dtEndDate.Value)
        End Get
    End Property
    ''' <summary>
    ''' These values are stored as each combo item's DataValue. The combo's index order differs from
    ''' these numbers, so presets are matched by DataValue. Unspecified is the one that is both
    ''' value 0 and index 0.
    ''' </summary>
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
    ''' True while QuickDateApply writes the pickers, so their ValueChanged handlers leave the combo
    ''' selection alone.
    ''' </summary>
    Private _bSettingQuickDate As Boolean = False
    ''' <summary>
    ''' True during Load, so picker changes made while the control is being set up do not clear the
    ''' preset.
    ''' </summary>
    Private _bLoading As Boolean = False
    Private Sub DisplayQuickDates()
        Dim oVListItem As ValueListItem

        cmbQuickDates.Items.Clear()

        oVListItem = New ValueListItem
        oVListItem.DisplayText = " "
        oVListItem.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Today"
        oVListItem.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Week To Date"
        oVListItem.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Month To Date"
        oVListItem.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Year To Date"
        oVListItem.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Last Week"
        oVListItem.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Last Month"
        oVListItem.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(oVListItem)

        oVListItem = New ValueListItem
        oVListItem.DisplayText = "Last 4 Full Weeks"
        oVListItem.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(oVListItem)

        ' Index 1 is Today, the default preset; index 0 is the blank entry.
        cmbQuickDates.SelectedIndex = 1
    End Sub
    Private Sub cmbQuickDates_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub
    ''' <summary>
    ''' Both selection events go to QuickDateApply, which computes the same dates for the same
    ''' selection.
    ''' </summary>
    Private Sub cmbQuickDates_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub
    Private Sub QuickDateApply()
        ' The blank entry at index 0 leaves the pickers untouched.
        If cmbQuickDates.SelectedIndex > 0 Then
            _bSettingQuickDate = True
            Dim tDateStart As Date = dtStartDate.Value
            Dim tDateEnd As Date = dtEndDate.Value
            Select Case CType(cmbQuickDates.SelectedItem.DataValue, QuickDates)
                Case QuickDates.Today
                    tDateStart = Today
                    tDateEnd = Today
                Case QuickDates.WeekToDate
                    ' DayOfWeek counts Sunday as 0, so weeks start on Sunday; on a Wednesday (3)
                    ' this steps back 3 days to Sunday.
                    tDateStart = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    tDateEnd = Today
                Case QuickDates.LastWeek
                    ' On a Wednesday this steps back 10 days to the previous Sunday, and adding 6
                    ' days ends the range on that week's Saturday.
                    tDateStart = Today.Subtract(New TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    tDateEnd = tDateStart.Add(New TimeSpan(6, 0, 0, 0))
                Case QuickDates.MonthToDate
                    ' On the 15th, subtracting 14 days gives the 1st.
                    tDateStart = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    tDateEnd = Today
                Case QuickDates.LastMonth
                    ' In January the previous month lies in the prior year, so the month number
                    ' alone cannot be decremented.
                    If Today.Month = 1 Then
                        tDateStart = New Date(Today.Year - 1, 12, 1)
                    Else
                        tDateStart = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    tDateEnd = New Date(Today.Year, Today.Month, 1)
                    ' One day before the first of this month is the last day of last month,
                    ' whatever that month's length.
                    tDateEnd = tDateEnd.Subtract(New TimeSpan(1, 0, 0, 0))
                Case QuickDates.YearToDate
                    ' With DayOfYear 40, subtracting 39 days gives January 1.
                    tDateStart = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    tDateEnd = Today
                Case QuickDates.Last4FullWeeks
                    ' The end starts at this week's Sunday, and the start is the Sunday 28 days
                    ' earlier.
                    tDateEnd = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    tDateStart = tDateEnd.Subtract(New TimeSpan(28, 0, 0, 0))
                    ' The three-argument TimeSpan is hours, minutes and seconds, so this steps
                    ' back one hour and ends on the preceding Saturday at 23:00.
                    tDateEnd = tDateEnd.Subtract(New TimeSpan(1, 0, 0))
            End Select
            dtStartDate.Value = tDateStart
            dtEndDate.Value = tDateEnd
            _bSettingQuickDate = False
        End If
    End Sub
    Private Sub ucQuickDates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _bLoading = True
        DisplayQuickDates()
        QuickDateApply()
        _bLoading = False
    End Sub
    Private Sub dtStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged
        ' Only a manual edit made while a preset is selected resets the combo. The Items.Count
        ' check covers the picker firing before the list is filled. Index 0 makes QuickDateApply
        ' do nothing, so the entered date stays.
        If Not _bLoading AndAlso Not _bSettingQuickDate AndAlso cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then
            cmbQuickDates.SelectedIndex = QuickDates.Unspecified
        End If
    End Sub
    Private Sub dtEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged
        ' Same rule as the start picker.
        If Not _bLoading AndAlso Not _bSettingQuickDate AndAlso cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then
            cmbQuickDates.SelectedIndex = QuickDates.Unspecified
        End If
    End Sub

End Class
