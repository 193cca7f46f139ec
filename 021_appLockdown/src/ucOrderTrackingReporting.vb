' Lets the user pick a date range and tick report checkboxes, then view or print each ticked
' report. View and Print both go through RunReports, which stretches the dates to whole days
' first; Close hands the control back to the parent form's display stack.
Imports libLockdown

Public Class ucOrderTrackingReporting

    Private _Resident As FinancialEntity
    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(value As FinancialEntity)
            _Resident = value
        End Set
    End Property
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' Adding fixed times to the short-date text makes the range run from midnight to 11:59:59
        ' PM, so today-to-today covers the whole day.
        Dim StartDate As Date = CDate(CDate(dtStartDate.Value).ToShortDateString() & " 12:00:00 AM")
        Dim EndDate As Date = CDate(CDate(dtEndDate.Value).ToShortDateString() & " 11:59:59 PM")

        If (chkOrdersPicked.Checked = True) Then RunPickedOrdersReport(Destination, StartDate, EndDate)
        If (chkNumByPicker.Checked = True) Then RunPickedOrdersByPickerReport(Destination, StartDate, EndDate)

    End Sub


    Public Sub Start()

        ' Both pickers start at today, so running straight after Start reports only the current
        ' day.
        dtStartDate.Value = Today.ToShortDateString
        dtEndDate.Value = Today.ToShortDateString

    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
End Class
