''' <summary>
''' The banking, funds and financial entries of the main window (issue 14): each opens its screen
''' or dialog.
''' </summary>
<Collection("Program")>
Public Class BankingScreensTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub EachBankingFundsAndFinancialEntryOpensItsScreen()
        ' A petty cash drawer, as the admin sets one up; Petty Cash Count counts it.
        Dim Drawers As New CashDrawerList
        Dim PettyCash As CashDrawer = Drawers.NewCashDrawer
        PettyCash.Name = "Petty Cash"
        PettyCash.BankAccountID = OpenSite.Bank.BankAccountID
        PettyCash.PettyCashDrawer = True
        PettyCash.DBNew()
        Globals.GlobalSettings.UserOptions.PettyCashDrawerID = PettyCash.CashDrawerID
        Dim Window As New ScreenEntries
        Try
            ' Fund groups open beside the main window (not as a dialog).
            Window.Click("M", "Edit Groups")
            Dim Groups As Form = Application.OpenForms.OfType(Of frmEditFundGroups).Single()
            Groups.Close()
            Dim Failed As List(Of String) = Window.Failures({
                "E|Checkbook|ucCheckRegister", "M|Checkbook|ucCheckRegister",
                "E|Cash Drawer|ucCashDrawer", "M|Cash Drawer|ucCashDrawer",
                "M|Cash Drawer History|ucCashDrawerPrint",
                "E|Make Deposit|ucDeposit", "M|Make Deposit|ucDeposit",
                "M|Uncleared Checks|ucUnclearedChecks", "M|Damaged Check|frmInmateCheck",
                "M|Interest Distribution|ucBankInterestDistributionList", "M|Check Export|frmCheckExport",
                "M|Settlement|ucSettlementCheck", "M|Receive Settlement|ucSettlementReceipt", "M|Settlement History|ucSettlementHistory",
                "M|Petty Cash|frmPettyCash", "M|Petty Cash Count|frmPettyCashCount", "M|Petty Cash Reports|frmPettyCashReporting",
                "M|Account Inquiry|frmDebitAccountInquiry", "M|WR Load|ucWRDebitCardLoad", "M|DCReports|ucDebitCardReports",
                "M|Edit Funds|frmFundEdit", "M|Sweep|ucFundSweep", "M|Fund Reports|ucFundPrinting",
                "M|Audit|ucAuditPrinting", "M|ISBA Reporting|ucISBAPrinting", "M|PRITANIX Reports|ucPRITANIXReporting"})
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
