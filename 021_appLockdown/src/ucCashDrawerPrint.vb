Imports libLockdown
Imports appLockdown.modPrinting
Imports appLockdown.modReports

''' <summary>
''' Cash drawer history: runs the money count, cash drawer transaction and cash drawer totals
''' reports for a date range, a bank account and the ticked cash drawers.
''' </summary>
Public Class ucCashDrawerPrint

    Private Enum ReportEnum
        MoneyCounts = 0
        CashDrawerTransactions
        CashDrawerTotals
    End Enum

    Private Class DrawerItem
        Public CashDrawerID As Long
        Public Name As String
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Sub Start()
        Dim NewestItem As Infragistics.Win.ValueListItem

        cmbReport.Items.Clear()
        For Each Report As KeyValuePair(Of ReportEnum, String) In New Dictionary(Of ReportEnum, String) From {
                {ReportEnum.MoneyCounts, "Money Counts"},
                {ReportEnum.CashDrawerTransactions, "Cash Drawer Transactions"},
                {ReportEnum.CashDrawerTotals, "Cash Drawer Totals"}}
            NewestItem = New Infragistics.Win.ValueListItem
            NewestItem.DisplayText = Report.Value
            NewestItem.DataValue = Report.Key
            cmbReport.Items.Add(NewestItem)
        Next
        cmbReport.SelectedIndex = 0

        dtStartDate.Value = Date.Today
        dtEndDate.Value = Date.Today

        ' The accounts this user may see.
        cmbBankAccount.Items.Clear()
        For Each Account As BankAccount In Globals.GlobalSettings.BankAccounts
            NewestItem = New Infragistics.Win.ValueListItem
            NewestItem.DisplayText = Account.AccountName
            NewestItem.DataValue = Account.BankAccountID
            cmbBankAccount.Items.Add(NewestItem)
            If Account.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then cmbBankAccount.SelectedIndex = cmbBankAccount.Items.Count - 1
        Next
        LoadCashDrawers()
    End Sub

    Private Function BankAccountID() As Integer
        If cmbBankAccount.SelectedIndex >= 0 Then Return CInt(cmbBankAccount.SelectedItem.DataValue)
        Return Globals.GlobalSettings.CashDrawer.BankAccountID
    End Function

    ''' <summary>
    ''' Lists the drawers of the chosen bank account, all ticked.
    ''' </summary>
    Private Sub LoadCashDrawers()
        Dim Drawers As New CashDrawerList
        Drawers.DBFind(CashDrawerList.DBFindEnum.ByBankAccountID, BankAccountID)
        lstCashDrawers.Items.Clear()
        For Each Drawer As CashDrawer In Drawers
            Dim Item As New DrawerItem
            Item.CashDrawerID = Drawer.CashDrawerID
            Item.Name = Drawer.Name
            lstCashDrawers.Items.Add(Item, True)
        Next
    End Sub

    Private Sub cmbBankAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChangeCommitted
        LoadCashDrawers()
    End Sub

    Private Sub RunReport(ByVal Destination As ViewPrintEnum)
        Dim CashDrawers As New List(Of Long)
        For Each Item As DrawerItem In lstCashDrawers.CheckedItems
            CashDrawers.Add(Item.CashDrawerID)
        Next
        If CashDrawers.Count = 0 Then
            MsgBox("Please select at least one cash drawer.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The end date takes in the whole of its day.
        Dim BeginDate As Date = CDate(dtStartDate.Value).Date
        Dim EndDate As Date = CDate(dtEndDate.Value).Date.AddDays(1).AddSeconds(-1)
        If EndDate < BeginDate Then
            MsgBox("The end date must not be before the start date.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Select Case CType(cmbReport.SelectedItem.DataValue, ReportEnum)
            Case ReportEnum.MoneyCounts
                RunMoneyCountReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawers.ToArray)
            Case ReportEnum.CashDrawerTransactions
                RunCashDrawerTransactionsReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawers.ToArray)
            Case ReportEnum.CashDrawerTotals
                RunCashDrawerTotalsReport(Destination, BeginDate, EndDate, BankAccountID, CashDrawers.ToArray)
        End Select
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReport(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReport(ViewPrintEnum.Print)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
