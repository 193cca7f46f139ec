' Lets the user pick a petty cash drawer, a date and time range, and one or both reports, then
' views or prints them. On load, the drawer combo is filled and preselects the user's saved petty
' cash drawer, and both dates are set to today. The View and Print handlers first require a
' selected drawer, then call RunReports. RunReports combines each date with its time control and
' runs every checked report.
Option Strict On

Imports Infragistics
Imports Infragistics.Win
Imports libLockdown


Public Class frmPettyCashReporting

    Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.MoneyEnvelopeIcon
    End Sub

    Private Sub UltraLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel2.Click

    End Sub

    ''' <summary>
    ''' Returns True when at least one report checkbox is checked. Checked reports all go to the
    ''' same destination with the same range and drawer.
    ''' </summary>
    Private Function RunReports(ByVal Destination As modPrinting.ViewPrintEnum) As Boolean

        Dim StartDate As Date, EndDate As Date, Time As Date, DrawerID As Integer

        Dim boolReportRun As Boolean = False


        'Set up the start date
        StartDate = CDate(dtStartDate.Value)
        Time = CDate(tmStart.Value)
        ' Only the day is taken from the date picker and only the time of day from the time
        ' control, so a start time of 08:30:00 gives the chosen day at 08:30:00.
        StartDate = New Date(StartDate.Year, StartDate.Month, StartDate.Day, Time.Hour, Time.Minute, Time.Second)

        EndDate = MaxDayDate(CDate(dtEndDate.Value))
        Time = CDate(tmEnd.Value)
        ' The hour, minute and second from tmEnd replace those of the MaxDayDate result, so only
        ' its year, month and day are kept.
        EndDate = New Date(EndDate.Year, EndDate.Month, EndDate.Day, Time.Hour, Time.Minute, Time.Second)

        ' A drawer must be selected; the View and Print handlers check this before calling.
        DrawerID = CInt(cmbCashDrawers.SelectedItem.DataValue)

        If chkCashCounts.Checked Then
            modReports.RunPettyCashCountReport(Destination, StartDate, EndDate, DrawerID)
            boolReportRun = True
        End If

        ' The checkboxes are independent, so both reports can run in one call.
        If chkTransactions.Checked Then
            modReports.RunCashDrawerTransactionsByDrawerReport(Destination, StartDate, EndDate, DrawerID)
            boolReportRun = True
        End If

        Return boolReportRun
    End Function

#Region "Load"
    Private Sub LoadPettyCashDrawers()
        Dim CashDrawerList As New libLockdown.CashDrawerList
        Call CashDrawerList.DBFind(CashDrawerList.DBFindEnum.AllPettyCash, 0)

        Dim item As Infragistics.Win.ValueListItem
        Dim index As Integer = 0, SelectedIndex As Integer = 0

        ' index tracks each item's position in the combo, so SelectedIndex points at the matching
        ' drawer. If no drawer matches, nothing is selected; if several match, the last one wins.
        For Each CashDrawer As CashDrawer In CashDrawerList
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = CashDrawer.Name
            item.DataValue = CashDrawer.CashDrawerID

            cmbCashDrawers.Items.Add(item)

            If CInt(Globals.GlobalSettings.UserOptions.PettyCashDrawerID()) = CashDrawer.CashDrawerID Then
                cmbCashDrawers.SelectedIndex = index
            End If

            index = index + 1
        Next

    End Sub

#End Region

    Private Sub frmPettyCashReporting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadPettyCashDrawers()

        Me.dtStartDate.Value = Date.Today
        Me.dtEndDate.Value = Date.Today

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If cmbCashDrawers.SelectedItem Is Nothing Then
            MessageBox.Show("Please select a cash drawer.", "Select a Cash Drawer")
            Exit Sub
        End If

        Dim Report As Boolean = RunReports(modPrinting.ViewPrintEnum.Print)

        ' Unlike View, Print leaves the form open after running.
        If Report = False Then
            MessageBox.Show("Please select a report to print.", "Select a Report")
        End If
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        If cmbCashDrawers.SelectedItem Is Nothing Then
            MessageBox.Show("Please select a cash drawer.", "Select a Cash Drawer")
            Exit Sub
        End If

        Dim Report As Boolean = RunReports(modPrinting.ViewPrintEnum.View)

        ' The form closes only when at least one report ran.
        If Report = True Then
            Close()
        Else
            MessageBox.Show("Please select a report to view.", "Select a Report")
        End If
    End Sub

    Private Sub tmTo_MaskChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinMaskedEdit.MaskChangedEventArgs) Handles tmEnd.MaskChanged

    End Sub
End Class
