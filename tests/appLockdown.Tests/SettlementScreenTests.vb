Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A resident's balance settled to the sweep fund by check is waiting on Banking › Receive
''' Settlement and listed on Banking › Settlement History, both opened through Form1's own handler.
''' </summary>
<Collection("Program")>
Public Class SettlementScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ASettlementWaitsToBeReceivedAndIsInTheHistory()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("STL" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("SWP" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        ' The amounts as the settlement screen holds them: $20.00 primary, no savings.
        Dim Balances As New Hashtable From {{Resident.EntityID, New ArrayList From {20, 0, 0}}}
        Dim Bank As Integer = CInt(Globals.GlobalSettings.CashDrawer.BankAccountID)
        Dim SettlementID As Long = Fund.CreateSettlement(Residents, Fund, Balances, "Weekly", "SWEEP", Bank, "", "", Bank, 5001, Transaction.SettlementTypeEnum.Check)
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        Assert.Equal(0, Residents.Item(0).GetPrimaryAccountBalance(Bank))

        Dim Window As New ScreenEntries
        Try
            For Each Entry As String In {"Receive Settlement", "Settlement History"}
                Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, Entry))
                Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Window.TopScreen(), "gridTransactions")
                Dim Row As UltraGridRow = Grid.Rows.Cast(Of UltraGridRow).SingleOrDefault(Function(r) CLng(r.Cells("TransactionID").Value) = SettlementID)
                Assert.True(Row IsNot Nothing AndAlso Not Row.Hidden, Entry)
                Window.MainForm.DisplayStack.CloseScreen()
            Next

            ' Received by its check number through the receive dialog: the settlement's amount.
            Dim Messages As New List(Of String)
            Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmReceiveSettlementCheck)(Sub(f) MainWindowTests.Find(Of Control)(f, "txtCheckNumber").Text = "5001", Messages)
            Window.Watch(Sub()
                             ReportScreenTests.ClickMenu(Window.MainForm, "Receive Settlement")
                             Dim Screen As Control = Window.TopScreen()
                             Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridTransactions")
                             Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = SettlementID).Selected = True
                             MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick()
                         End Sub)
            Assert.Contains("Settlement Received.", Messages)
            Dim Receipts As New TransactionList
            Receipts.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, SettlementID)
            Assert.Equal(2000, Receipts.Cast(Of Transaction).Single(Function(t) t.Type = Transaction.TransactionType.SettlementReceipt).WriteAmount)
        Finally
            Window.Close()
        End Try
    End Sub

End Class
