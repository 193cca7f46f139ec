' A screen for choosing a date range, an optional account and which of two work-release reports to
' produce, then viewing or printing them. The View and Print buttons both call RunReports, passing
' a different destination. RunReports runs each checked report once. It filters by the selected
' account when one is chosen and passes Nothing otherwise.
Imports libLockdown.FinancialEntity
Imports libLockdown.FinancialTransaction
Imports System.Windows.Forms
Imports Infragistics.Win

Public Class ucWorkReleaseReports
    ''' <summary>
    ''' Puts keyboard focus on the account finder.
    ''' </summary>
    Public Sub Start()
        UcAccountFind1.Focus()
    End Sub

    Private Sub cmdView_Click(sender As System.Object, e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub RunReports(ByVal destination As ViewPrintEnum)

        ' The two checkboxes are checked separately, so one click can run both reports, unpaid
        ' signouts first.
        If chkUnpaidSignouts.Checked = True AndAlso Not UcAccountFind1.SelectedItem Is Nothing Then
            ' This report's start date is one day earlier than the start date given to the pay
            ' report below. It is passed as a short date string.
            RunUnpaidWorkSignoutsReport(destination, CDate(MaxDayDate(CDate(dtStartDate.Value)).AddDays(-1)).ToShortDateString, _
                                        MaxDayDate(CDate(dtEndDate.Value)), UcAccountFind1.SelectedItem.DataValue, Nothing, "")
        ElseIf chkUnpaidSignouts.Checked Then
            RunUnpaidWorkSignoutsReport(destination, CDate(MaxDayDate(CDate(dtStartDate.Value)).AddDays(-1)).ToShortDateString, _
                                        MaxDayDate(CDate(dtEndDate.Value)), Nothing, Nothing, "")
        End If

        If chkSimpleWorkReleasePay.Checked = True AndAlso Not UcAccountFind1.SelectedItem Is Nothing Then
            RunSimpleWorkReleasePayReport(destination, CDate(MaxDayDate(CDate(dtStartDate.Value))).ToShortDateString, _
                                        MaxDayDate(CDate(dtEndDate.Value)), UcAccountFind1.SelectedItem.DataValue, Nothing)
        ElseIf chkSimpleWorkReleasePay.Checked Then
            RunSimpleWorkReleasePayReport(destination, CDate(MaxDayDate(CDate(dtStartDate.Value))).ToShortDateString, _
                                        MaxDayDate(CDate(dtEndDate.Value)), Nothing, Nothing)
        End If
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        ' The cast throws an InvalidCastException unless the parent form is an appLockdown.Form1.
        CType(Me.ParentForm, appLockdown.Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub


    Private Sub lblAllDates_Click(sender As System.Object, e As System.EventArgs) Handles lblAllDates.Click
        ' Widens the range to a fixed early date through the current moment.
        Me.dtStartDate.Text = CDate("1990-01-01")
        Me.dtStartDate.Refresh()
        Me.dtEndDate.Text = Date.Now
        Me.dtEndDate.Refresh()
    End Sub

    Private Sub picSearch_Click(sender As System.Object, e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

End Class
