' Lets the user pick up to three active products and a quick date preset for a product comparison,
' and saves those picks to the global user options. On load, the quick-date list and the three
' product lists are filled and preselected from the saved options. Save writes the choices back
' and closes with OK, while Close closes with Cancel. QuickDateApply turns the selected preset
' into a start and end date held in _StartDate and _EndDate.
Imports libLockdown

Public Class frmSpecialProductSelect
    ''' <summary>
    ''' Range set by QuickDateApply; a preset it has no case for leaves the previous values in
    ''' place.
    ''' </summary>
    Private _StartDate As Date
    Private _EndDate As Date

    ''' <summary>
    ''' These numbers are what ProductCompareQuickDate stores; the position in the combo is a
    ''' separate order set in DisplayQuickDates.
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
    ''' Fills all three product combos with the same active products in the same order, so the
    ''' running counter i is a valid index into each combo. The same ValueListItem object is added
    ''' to all three lists.
    ''' </summary>
    Private Sub LoadProductCombo()
        Dim vli As Infragistics.Win.ValueListItem
        Dim i As Long
        For Each pro In Globals.GlobalSettings.AllProducts.Where(Function(x) x.IsActive)
            vli = New Infragistics.Win.ValueListItem
            vli.DisplayText = pro.OrderCode & "  " & pro.ShortDescription
            vli.DataValue = pro.ProductID
            cmbProduct1.Items.Add(vli)
            cmbProduct2.Items.Add(vli)
            cmbProduct3.Items.Add(vli)

            ' Because of the ElseIf, one product restores at most one combo: if the saved product
            ' 1 and product 2 IDs are equal, only cmbProduct1 is preselected.
            If Globals.GlobalSettings.UserOptions.ProductCompareProduct1ID("") = pro.ProductID Then
                cmbProduct1.SelectedIndex = i
            ElseIf Globals.GlobalSettings.UserOptions.ProductCompareProduct2ID("") = pro.ProductID Then
                cmbProduct2.SelectedIndex = i
            ElseIf Globals.GlobalSettings.UserOptions.ProductCompareProduct3ID("") = pro.ProductID Then
                cmbProduct3.SelectedIndex = i
            End If

            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Lists the presets in display order, not enum order, so each selected index is written by
    ''' hand. For example, LastWeek has value 3 but sits at index 4, and reordering the blocks means
    ''' changing those indices too.
    ''' </summary>
    Private Sub DisplayQuickDates()
        cmbQuickDates.Items.Clear()
        Dim vli As Infragistics.Win.ValueListItem

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Today"
        vli.DataValue = QuickDates.Today
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.Today Then
            cmbQuickDates.SelectedIndex = 0
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Week To Date"
        vli.DataValue = QuickDates.WeekToDate
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.WeekToDate Then
            cmbQuickDates.SelectedIndex = 1
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Month To Date"
        vli.DataValue = QuickDates.MonthToDate
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.MonthToDate Then
            cmbQuickDates.SelectedIndex = 2
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Year To Date"
        vli.DataValue = QuickDates.YearToDate
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.YearToDate Then
            cmbQuickDates.SelectedIndex = 3
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Last Week"
        vli.DataValue = QuickDates.LastWeek
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.LastWeek Then
            cmbQuickDates.SelectedIndex = 4
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Last Month"
        vli.DataValue = QuickDates.LastMonth
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.LastMonth Then
            cmbQuickDates.SelectedIndex = 5
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Last 4 Full Weeks"
        vli.DataValue = QuickDates.Last4FullWeeks
        cmbQuickDates.Items.Add(vli)
        If Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = QuickDates.Last4FullWeeks Then
            cmbQuickDates.SelectedIndex = 6
        End If
    End Sub

    Private Sub QuickDateApply()
        ' Does nothing when no preset is selected.
        If cmbQuickDates.SelectedIndex >= 0 Then
            Dim dtStart As Date = _StartDate
            Dim dtEnd As Date = _EndDate

            Select Case CType(cmbQuickDates.SelectedItem.DataValue, QuickDates)
                Case QuickDates.Today
                    dtStart = Today
                    dtEnd = Today
                Case QuickDates.WeekToDate
                    ' DayOfWeek counts Sunday as 0, so weeks begin on Sunday: on a Wednesday (3)
                    ' this goes back three days to Sunday.
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dtEnd = Today
                Case QuickDates.LastWeek
                    ' Goes back a further seven days to the previous Sunday; the end is that
                    ' Sunday plus six days, the Saturday before this week.
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfWeek + 7, 0, 0, 0))
                    dtEnd = dtStart.Add(New TimeSpan(6, 0, 0, 0))
                Case QuickDates.MonthToDate
                    ' On the 15th, going back Day - 1 = 14 days gives the 1st of this month.
                    dtStart = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
                    dtEnd = Today
                Case QuickDates.LastMonth
                    ' January rolls back to December of the previous year. The end is the day
                    ' before the 1st of the current month, e.g. 31 December when run in January.
                    If Today.Month = 1 Then
                        dtStart = New Date(Today.Year - 1, 12, 1)
                    Else
                        dtStart = New Date(Today.Year, Today.Month - 1, 1)
                    End If
                    dtEnd = New Date(Today.Year, Today.Month, 1).Subtract(New TimeSpan(1, 0, 0, 0))
                Case QuickDates.YearToDate
                    ' On 10 February (DayOfYear 41), going back 40 days gives 1 January.
                    dtStart = Today.Subtract(New TimeSpan(Today.DayOfYear - 1, 0, 0, 0))
                    dtEnd = Today
                Case QuickDates.Last4FullWeeks
                    ' Starts from this week's Sunday and goes back 28 days, four whole
                    ' Sunday-to-Saturday weeks; the end is then set one hour before that Sunday.
                    dtEnd = Today.Subtract(New TimeSpan(Today.DayOfWeek, 0, 0, 0))
                    dtStart = dtEnd.Subtract(New TimeSpan(28, 0, 0, 0))
                    dtEnd = dtEnd.Subtract(New TimeSpan(1, 0, 0))
            End Select

            _StartDate = dtStart
            _EndDate = dtEnd
        End If
    End Sub

    Private Sub UltraLabel2_Click(sender As Object, e As EventArgs) Handles UltraLabel2.Click

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The quick date is stored even when Save is then refused for lack of product 1.
        If cmbQuickDates.SelectedItem IsNot Nothing Then Globals.GlobalSettings.UserOptions.ProductCompareQuickDate("") = CType(cmbQuickDates.SelectedItem.DataValue, QuickDates)
        ' Only product 1 is required; leaving product 2 or 3 unselected keeps its previously saved
        ' ID.
        If cmbProduct1.SelectedItem IsNot Nothing Then
            Globals.GlobalSettings.UserOptions.ProductCompareProduct1ID("") = CType(cmbProduct1.SelectedItem.DataValue, Integer)
            If cmbProduct2.SelectedItem IsNot Nothing Then Globals.GlobalSettings.UserOptions.ProductCompareProduct2ID("") = CType(cmbProduct2.SelectedItem.DataValue, Integer)
            If cmbProduct3.SelectedItem IsNot Nothing Then Globals.GlobalSettings.UserOptions.ProductCompareProduct3ID("") = CType(cmbProduct3.SelectedItem.DataValue, Integer)

            ' Setting DialogResult lets a caller using ShowDialog tell a saved selection from a
            ' cancelled one.
            DialogResult = Windows.Forms.DialogResult.OK
            Close()

        Else
            MessageBox.Show("You must specify Product 1", "Lockdown")

        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmSpecialProductSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        DisplayQuickDates()
        LoadProductCombo()
    End Sub

End Class
