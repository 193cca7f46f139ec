Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A resident's scheduled money on the resident account screen: recurring payments made with the
''' Payments tab's New and posted by the daily run (F4 on the main window).
''' </summary>
<Collection("Program")>
Public Class ResidentPaymentsTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub TwoRecurringPaymentsSavedOnTheResidentScreenArePostedByTheDailyRun()
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("RPF" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Globals.GlobalSettings.LoadSiteFunds()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RPR" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 2000)
        Dim Window As New ScreenEntries
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
            ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Payments")

            ' $5.00 and $3.00 a month to the fund, from today (the dialog's default), through New's dialog.
            Dim Messages As New List(Of String)
            For Each Amount As Integer In {500, 300}
                Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmPayment)(
                    Sub(f)
                        MainWindowTests.Find(Of ucAccountFind)(f, "ucPayAccount").FindSiteFund(CInt(Fund.EntityID))
                        MainWindowTests.Find(Of ucIntegerEdit)(f, "nmAmount").Value = Amount
                    End Sub, Messages)
                Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdNewPayment").PerformClick())
            Next
            Assert.Empty(Messages)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridPayments")
            Assert.Equal(2, Grid.Rows.Count)

            ' The daily run posts the first installment of each: $8.00 billed to the fund.
            Globals.GlobalSettings.System.LastDailyMaintenance = Date.Today.AddDays(-1)
            Window.Watch(Sub() GetType(Form1).GetMethod("Form1_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window.MainForm, {Window.MainForm, New KeyEventArgs(Keys.F4)}))
            Assert.Equal(Date.Today, Globals.GlobalSettings.System.LastDailyMaintenance)
            Assert.Equal(1200, Resident.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
