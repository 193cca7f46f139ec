' Lets the operator pick a date range and any of four report checkboxes for one resident, then
' sends each checked report to the screen or the printer. The View and Print buttons share
' RunReports, which passes whatever Resident currently holds. Start resets both date pickers to
' today.
Imports libLockdown

Public Class ucResidentReports
    Inherits System.Windows.Forms.UserControl

    Private _Resident As FinancialEntity
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' The dates are rebuilt as text so the range covers whole days, from midnight at the start
        ' to 11:59:59 PM at the end. Picking the same day in both pickers therefore gives a full
        ' day.
        Dim StartDate As Date = CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM")
        Dim EndDate As Date = CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM")

        ' Each checked box runs its own report, in this order. If no box is checked, nothing runs.
        If chkBalance.Checked Then
            ' Only the balance report gets the cash drawer's bank account from the global
            ' settings. The detail and all-debt reports pass 0 in their last argument.
            modReports.RunBalanceReport(Destination, _Resident, StartDate, EndDate, False, Globals.GlobalSettings.CashDrawer.BankAccountID)
        End If

        If chkBalanceDetails.Checked Then
            modReports.RunBalanceDetailReport(Destination, _Resident, StartDate, EndDate, False, 0)
        End If

        If chkUnpaidDebt.Checked Then
            modReports.RunUnpaidDebtReport(Destination, _Resident, StartDate, EndDate)
        End If

        If chkAllDebt.Checked Then
            modReports.RunAllDebtReport(Destination, _Resident, StartDate, EndDate, 0)
        End If
    End Sub

    Public Sub Start()
        dtStartDate.Value = Today.ToShortDateString
        dtEndDate.Value = Today.ToShortDateString
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHelp.Click
        Dim f As New frmHelpDisplay
        f.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        f.Show()
    End Sub
End Class
