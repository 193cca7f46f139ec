' Lets the user pick a date and time range, a bank account and a set of ISBA and resident reports,
' then runs each checked report for viewing or printing. Start resets both dates to today and
' fills the bank account combo. RunReports later reads that combo to choose the account ID it
' passes to every report. The View and Print buttons both call RunReports and differ only in the
' destination they pass.
Imports libLockdown
Imports libLockdown.Globals

Public Class ucISBAPrinting

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub Start()

        dtStartDate.Value = Today.Date
        dtEndDate.Value = Today.Date

        LoadBankAccounts()

    End Sub
    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click

        RunReports(ViewPrintEnum.View)

    End Sub
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

        RunReports(ViewPrintEnum.Print)

    End Sub
    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click

        Dim aForm As appLockdown.frmHelpDisplay = New appLockdown.frmHelpDisplay()
        ' The help form is shown modelessly, so the reports screen stays usable.
        aForm.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        aForm.Show()

    End Sub
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click

        ' ***********************************************************************************
        ' Name: CmdClose_Click
        ' Parameters: sender
        '             e
        ' Returns: None
        ' Date: 3/3/2005
        ' ***********************************************************************************

        Dim aForm As Form1 = CType(ParentForm, Form1)

        aForm.DisplayStack.CloseScreen(Me, False)

    End Sub
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)

        ' The trust fund account is the default, and it is kept whenever the combo offers no real
        ' choice.
        Dim BankAccountID As Integer = CInt(GlobalSettings.BankAccountTrustFund.BankAccountID)
        Dim StartDate As Date
        Dim EndDate As Date

        ' The picker supplies only the day and the text box supplies the time, so a day of 3/1
        ' with tmFrom "08:00" gives 3/1 08:00. CDate throws if the joined text is not a valid
        ' date.
        StartDate = CDate(CDate(dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim())
        EndDate = MaxMinuteDate(CDate(CDate(dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim()))

        ' More than two items means "All Bank Accounts" plus at least two accounts. Choosing "All"
        ' passes 0 as the account ID.
        If cmbBankAccount.Items.Count > 2 Then
            If cmbBankAccount.SelectedIndex >= 0 Then
                BankAccountID = CInt(cmbBankAccount.SelectedItem.DataValue)
            End If
        End If

        Dim aWait As frmWait

        aWait = New frmWait()
        aWait.Message = "Preparing Reports"
        aWait.Show()
        aWait.Refresh()

        ' Reports run one after another in the order of the checks below, and Finally closes the
        ' wait form even if a report throws.
        Try

            If chkCAR1.Checked Then
                Call RunISBACar1Report(Destination, StartDate, EndDate, BankAccountID)
            End If
            If chkForm380.Checked Then
                Call RunISBA380Report(Destination, StartDate, EndDate, BankAccountID)
            End If
            If chkAllDisbursements.Checked Then
                Call RunAllDisbursementsReport(Destination, StartDate, EndDate, BankAccountID)
            End If
            If chkAllMoneyReceipts.Checked Then

                Call RunAllReceiptsReport(Destination, StartDate, EndDate, BankAccountID)
            End If
            If chkBalancing21.Checked Then
                Call RunISBABalancingReport(Destination, StartDate, EndDate, BankAccountID)
            End If
            If chkFundSummary.Checked Then
                Call RunFundSummaryReport(Destination, StartDate, EndDate, BankAccountID)
            End If

            If chkResBalanceForDate.Checked Then

                ' The default cash drawer ID matches the savings account ID
                If GlobalSettings.CashDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID("") Then
                    ' this is the trust fund
                    Call RunResBalanceReportForDate(Destination, BankAccountID, EndDate, True)
                Else
                    ' this is a non-default general account
                    Call RunResBalanceDOCReport(Destination, BankAccountID, EndDate, True)
                End If

            End If

        Finally
            aWait.Close()
        End Try

    End Sub
    Private Sub LoadBankAccounts()

        ' display bank accounts
        Dim aBankAccountList As BankAccountList = New BankAccountList()
        aBankAccountList.DBFind(BankAccountList.DBFindEnum.All, "0")
        Dim aBankAccount As BankAccount

        Dim aValueListItem As Infragistics.Win.ValueListItem
        Dim i As Long


        ' add the accounts to a combo list
        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True

        ' Index 0 is always the "All" entry with value 0.
        aValueListItem = New Infragistics.Win.ValueListItem()
        aValueListItem.DisplayText = "All Bank Accounts"
        aValueListItem.DataValue = 0
        cmbBankAccount.Items.Add(aValueListItem)


        aBankAccountList.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

        For Each aBankAccount In aBankAccountList

            ' i is raised before the add so it equals the new item's index, e.g. the first account
            ' lands at index 1 after "All". The account of the current cash drawer becomes the
            ' preselected item.
            i += 1
            aValueListItem = New Infragistics.Win.ValueListItem()
            aValueListItem.DisplayText = aBankAccount.AccountName
            aValueListItem.DataValue = aBankAccount.BankAccountID

            cmbBankAccount.Items.Add(aValueListItem)
            If aBankAccount.BankAccountID = GlobalSettings.CashDrawer.BankAccountID Then
                cmbBankAccount.SelectedIndex = CInt(i)
            End If
        Next


        ' With a single account, the combo is hidden and left on "All". It then holds only two
        ' items, so RunReports ignores it and uses the trust fund account.
        If aBankAccountList.Count = 1 Then
            ' only one account
            cmbBankAccount.SelectedIndex = 0
            cmbBankAccount.Visible = False
        End If


    End Sub

End Class
