' Lets the user choose a date range and a vendor, then runs the vendor orders report, the period
' purchase orders report, or both, to the screen or the printer, and closes the form. Picking a
' quick-date entry computes a range and writes it into the two date pickers. Editing either date
' by hand resets the quick-date choice to its blank entry. The _bLoading and _bSettingQuickDate
' flags stop that reset from firing while code is setting the dates itself.
Imports Infragistics.Win
Imports libLockdown

Public Class frmINVVendorOrdersReport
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
    ''' True only while QuickDateApply writes both pickers, so their ValueChanged handlers do not
    ''' blank the quick-date choice that caused the change.
    ''' </summary>
    Private _bSettingQuickDate As Boolean = False
    ''' <summary>
    ''' True only during form Load, while defaults are being filled in.
    ''' </summary>
    Private _bLoading As Boolean = False

    Public Sub New()
        InitializeComponent()

        Me.Icon = My.Resources.Resources.Product2Icon
    End Sub

    Private Sub cmbQuickDates_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbQuickDates.SelectionChangeCommitted
        QuickDateApply()
    End Sub

    Private Sub cmbQuickDates_SelectionChanged(sender As Object, e As EventArgs) Handles cmbQuickDates.SelectionChanged
        QuickDateApply()
    End Sub

    ''' <summary>
    ''' Index 0 is the blank Unspecified entry, so choosing it leaves the dates as they are. Both
    ''' dates start from the current picker values, so a case not listed below changes nothing.
    ''' </summary>
    Private Sub QuickDateApply()
        If cmbQuickDates.SelectedIndex > 0 Then
            _bSettingQuickDate = True

            Dim dStart As Date = CDate(dtStartDate.Value)
            Dim dEnd As Date = CDate(dtEndDate.Value)

            Select Case CType(cmbQuickDates.SelectedItem.DataValue, QuickDates)
                Case QuickDates.Today
                    dStart = Today
                    dEnd = Today

                Case QuickDates.WeekToDate
                    ' DayOfWeek counts Sunday as 0, so weeks start on Sunday. On a Wednesday (3)
                    ' this steps back three days to Sunday.
                    dStart = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dEnd = Today

                Case QuickDates.LastWeek
                    ' On a Wednesday this subtracts 3 + 7 = 10 days, landing on the previous
                    ' week's Sunday. The end is six days later, on Saturday.
                    dStart = Today.Subtract(New TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    dEnd = dStart.Add(New TimeSpan(6, 0, 0, 0))

                Case QuickDates.MonthToDate
                    dStart = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    dEnd = Today

                Case QuickDates.LastMonth
                    ' January must roll back to December of the prior year, because month 0 is not
                    ' valid.
                    If Today.Month = 1 Then
                        dStart = New Date(Today.Year - 1, 12, 1)
                    Else

                        dStart = New Date(Today.Year, Today.Month - 1, 1)
                    End If

                    ' The day before the first of this month is the last day of the previous
                    ' month, so month length and leap years need no special handling.
                    dEnd = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))

                Case QuickDates.YearToDate
                    dStart = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    dEnd = Today

                Case QuickDates.Last4FullWeeks
                    ' dEnd first becomes this week's Sunday, and the start is 28 days earlier,
                    ' also a Sunday. The TimeSpan(1, 0, 0) overload means one hour, so the end
                    ' lands on Saturday at 11 PM. RunReports keeps only the date part, so the
                    ' report still covers all of Saturday.
                    dEnd = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dStart = dEnd.Subtract(New TimeSpan(4 * 7, 0, 0, 0))
                    dEnd = dEnd.Subtract(New TimeSpan(1, 0, 0))

            End Select

            dtStartDate.Value = dStart
            dtEndDate.Value = dEnd

            _bSettingQuickDate = False
        End If
    End Sub

    Private Sub frmINVVendorOrdersReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag is set before the dates are assigned so those assignments do not blank the
        ' quick-date entry chosen by DisplayQuickDates.
        _bLoading = True

        DisplayQuickDates()

        dtStartDate.Value = Today.Date
        dtEndDate.Value = Today.Date

        LoadVendorsCombo()

        _bLoading = False
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
        Me.Close()
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
        Me.Close()
    End Sub

    Private Sub RunReports(destination As modPrinting.ViewPrintEnum)
        ' Rebuilding each date from its short-date text widens the range to whole days: the start
        ' at midnight and the end at 11:59:59 PM.
        Dim dStart As Date = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        Dim dEnd As Date = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")
        Dim fincVendor As FinancialEntity = Nothing

        ' The All Vendors entry stores the integer 0, so this type check fails for it and
        ' fincVendor stays Nothing.
        If cmbVendors.SelectedItem.DataValue.GetType() Is GetType(FinancialEntity) Then
            fincVendor = CType(cmbVendors.SelectedItem.DataValue, FinancialEntity)
        End If

        ' The two reports are independent. With neither box checked, nothing runs, but the form
        ' still closes.
        If chkVendorOrders.Checked Then
            modReports.RunVendorOrdersReport(destination, dStart, dEnd, fincVendor)
        End If

        If chkPurchaseOrders.Checked Then
            modReports.RunPeriodPurchaseOrdersReport(destination, dStart, dEnd, fincVendor)
        End If
    End Sub

    ''' <summary>
    ''' The display order differs from the enum order. QuickDateApply reads DataValue, not the
    ''' position, but index 0 must stay the blank entry because the other handlers treat index 0 as
    ''' "no quick date". The final line preselects Today.
    ''' </summary>
    Private Sub DisplayQuickDates()
        'Populate the Quick Dates dropdown
        cmbQuickDates.Items.Clear()
        Dim templateItem As ValueListItem

        templateItem = New ValueListItem
        templateItem.DisplayText = " "
        templateItem.DataValue = QuickDates.Unspecified
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Today"
        templateItem.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Week To Date"
        templateItem.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Month To Date"
        templateItem.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Year To Date"
        templateItem.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Last Week"
        templateItem.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Last Month"
        templateItem.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(templateItem)

        templateItem = New ValueListItem
        templateItem.DisplayText = "Last 4 Full Weeks"
        templateItem.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(templateItem)

        cmbQuickDates.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' All Vendors goes first, at index 0, then active vendors sorted by name. Each vendor entry
    ''' carries its FinancialEntity as its DataValue for RunReports.
    ''' </summary>
    Private Sub LoadVendorsCombo()
        Dim templateItem As ValueListItem

        templateItem = New ValueListItem
        templateItem.DisplayText = "All Vendors"
        templateItem.DataValue = 0
        cmbVendors.Items.Add(templateItem)

        cmbVendors.SelectedIndex = 0

        'vendors combo
        Dim flist As New FinancialEntityList
        flist.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Vendor)
        flist.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each tFinanEnt As FinancialEntity In flist
            templateItem = New ValueListItem
            templateItem.DisplayText = tFinanEnt.DisplayName
            templateItem.DataValue = tFinanEnt
            cmbVendors.Items.Add(templateItem)
        Next
    End Sub

    Private Sub dtStartDate_ValueChanged(sender As Object, e As EventArgs) Handles dtStartDate.ValueChanged
        If Not _bLoading AndAlso Not _bSettingQuickDate Then
            ' The Count check avoids setting an index on an empty list. Resetting to the blank
            ' entry keeps the combo from naming a range the dates no longer match.
            If cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then
                cmbQuickDates.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub dtEndDate_ValueChanged(sender As Object, e As EventArgs) Handles dtEndDate.ValueChanged
        If Not _bLoading AndAlso Not _bSettingQuickDate Then
            If cmbQuickDates.Items.Count > 0 AndAlso cmbQuickDates.SelectedIndex > 0 Then
                cmbQuickDates.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
